' Holds IFileList items in a VB Collection created by New, offering a count, lookup by 1-based
' position or by key, and For Each enumeration.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class IFileLists
	Implements System.Collections.IEnumerable
	Private mCol As Collection
	
	''' <summary>
	''' A non-empty key is copied into pItem.Key only after Collection.Add succeeds, so a duplicate
	''' key throws and leaves the item unchanged.
	''' </summary>
	Public Function Add(ByRef pItem As IFileList, Optional ByRef sKey As String = "") As IFileList
		If VB.Len(sKey) = 0 Then
			mCol.Add(pItem)
		Else
			mCol.Add(pItem, sKey)
			pItem.Key = sKey
		End If
		
		Add = pItem
	End Function
	
	Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As IFileList
		Get
			Item = mCol.Item(vntIndexKey)
		End Get
	End Property
	
	Public ReadOnly Property Count() As Integer
		Get
			Count = mCol.Count()
		End Get
	End Property
	
	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator()

    End Function

	
	''' <summary>
	''' Removes only by position, since the argument is a Short.
	''' </summary>
	Public Sub Remove(ByRef vntIndexKey As Short)
		mCol.Remove(vntIndexKey)
	End Sub
	
	Private Sub Class_Initialize_Renamed()
        mCol = New Collection
    End Sub
	Public Sub New()
        MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	Private Sub Class_Terminate_Renamed()
		mCol = Nothing
	End Sub
End Class
