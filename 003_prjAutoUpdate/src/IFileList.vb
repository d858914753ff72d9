Option Strict Off
Option Explicit On

Friend Class IFileList
	
	''' <summary>
	''' Filled by IFileLists.Add when a key is given. It stays Nothing for items added without a
	''' key.
	''' </summary>
	Public Key As String 'key 필드(고유)
	Public FileName As String ' file name
	Public AddFileName As String 'additional file name form Source Safe
	Public Size As Double 'file size
	Public Path As String 'file path
	Public DefaultPath As String
	Public AddSize As Double 'additional file size form Source Safe
	Public Version As String 'file version
	Public DownCheck As String  'down,check mark
	Public CreateDate As String  'file createDate
	Public bRegister As Boolean
	
	Public bADDFlag As Boolean
	Public bEditFlag As Boolean
	
End Class
