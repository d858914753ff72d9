' Moves grid and table data to and from files chosen by the user. Export writes a DevExpress
' GridView to CSV, XLS or XLSX according to the file's extension. Import also picks by extension:
' CSV goes to a reader built on TextFieldParser, and Excel goes to a reader that queries the sheet
' through an ADO connection and mdGrid.GridDataBound. Each reader has two forms, one that binds a
' new DataTable to a GridControl and one that fills a table the caller supplies. The dialog
' helpers return the chosen path, or an empty string on cancel, and most failures show a message
' box and return False.
Option Explicit On

Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Text
Imports System.Windows.Forms
Imports System.Collections


Module mdExport

#Region " Functions "

  ''' <summary>
  ''' 지정된 엑셀 파일로 구한다.
  ''' </summary>
  Friend Function DataExport(ByRef gLists As DevExpress.XtraGrid.Views.Grid.GridView, _
                                ByVal strFileName As String) As Boolean

    Dim strFile() As String = strFileName.Split(New Char() {"."c})
    If strFile.Length = 0 Then
      Return False
    End If
    Try
      ' The text after the last dot, lowercased, picks the format, so "Report.XLSX" goes to
      ' ExportToXlsx, while a name with no dot is compared whole and matches nothing.
      Dim type As String = LCase(strFile(strFile.Length - 1))
      If type = "csv" Then
        gLists.ExportToText(strFileName, New DevExpress.XtraPrinting.TextExportOptions(","))
      ElseIf type = "xls" Then
        gLists.ExportToXls(strFileName)
      ElseIf type = "xlsx" Then
        gLists.ExportToXlsx(strFileName)
      Else
        ' An unknown extension returns False without a message, unlike the import path.
        Return False
      End If
    Catch ex As System.Exception
      ' Any error raised during export is shown to the user and turned into False rather than
      ' passed to the caller.
      MsgBox(ex.Message, MsgBoxStyle.Critical, "엑셀저장")
      Return False
    End Try
    Return True
  End Function
#End Region

  ''' <summary>
  ''' 백업데이타 읽기
  ''' </summary>
  Friend Function DataImport(ByRef gc As DevExpress.XtraGrid.GridControl, _
                         ByVal strFilename As String) As Boolean

    ' A name with no dot is taken whole and matches no format. The extension is kept with its dot
    ' and lowercased, so "Data.XLSX" gives ".xlsx".
    Dim type As String = strFilename.Substring(Math.Max(0, strFilename.LastIndexOf("."))).ToLower
    If type = ".xls" Then
      Return LoadXLSFile(gc, strFilename)
    ElseIf type = ".xlsx" Then
      Return LoadXLSFile(gc, strFilename)
    ElseIf type = ".csv" Then
      Return LoadCSVFile(gc, strFilename)
    Else
      MsgBox("지원하지 않는 파일 형식입니다. 파일을 다시 선택하세요.", MsgBoxStyle.Information, "mirezo")
      Return False
    End If

  End Function

  ''' <summary>
  ''' 백업데이타 읽기
  ''' </summary>
  Friend Function DataImport(ByRef tbl As DataTable, ByVal strFilename As String) As Boolean

    ' Same extension rule as the grid overload, but the result goes into the caller's table
    ' instead of a grid.
    Dim type As String = strFilename.Substring(Math.Max(0, strFilename.LastIndexOf("."))).ToLower
    If type = ".xls" Then
      Return LoadXLSFile(tbl, strFilename)
    ElseIf type = ".xlsx" Then
      Return LoadXLSFile(tbl, strFilename)
    ElseIf type = ".csv" Then
      Return LoadCSVFile(tbl, strFilename)
    Else
      MsgBox("지원하지 않는 파일 형식입니다. 파일을 다시 선택하세요.", MsgBoxStyle.Information, "mirezo")
      Return False
    End If

  End Function

#Region " 필요시 추가 "

  ''' <summary>
  ''' 엑셀이나 데이터파일로 내보내기한다.
  ''' </summary>
  Friend Function ShowSaveFileDialog(ByRef pDlg As System.Windows.Forms.SaveFileDialog, _
                    ByRef pOwner As System.Windows.Forms.IWin32Window, _
                    ByVal strDefPath As String, _
                    ByVal strFileName As String, _
                    ByVal IsExcel As Boolean) As String

    If IsExcel = True Then
      ' The default folder is applied only when the dialog has none, so a dialog reused across
      ' calls keeps any folder set on it earlier.
      If pDlg.InitialDirectory = "" Then
        pDlg.InitialDirectory = strDefPath
      End If

      ' Each filter entry is a display text and a pattern separated by a bar, and xlsx comes
      ' first.
      pDlg.Filter = "엑셀 파일(xlsx)|*.xlsx|엑셀 파일(xls)|*.xls|CSV 파일(쉼표구분)|*.csv"
      ' The suggested name gets the current date in yyyy-MM-dd form, so "sales" becomes "sales_"
      ' followed by that date.
      pDlg.FileName = strFileName & "_" & Format(Now, "yyyy-MM-dd")
    Else
      If pDlg.InitialDirectory = "" Then
        pDlg.InitialDirectory = strDefPath
      End If
      pDlg.Filter = "백업파일(*.dbk)|*.dbk|택스북데이터파일(*.htms)|*.htms"
      pDlg.FileName = strFileName & "_save_" & Format(Now, "yyyy-MM-dd")
    End If
    ' Both Yes and OK count as acceptance, and any other result, including Cancel, yields an empty
    ' string that callers must check before using the path.
    Select Case pDlg.ShowDialog(pOwner)
      Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
        Return pDlg.FileName
      Case Else
        Return ""
    End Select
  End Function

  ''' <summary>
  ''' 데이터 로드할 파일
  ''' </summary>
  Friend Function ShowOpenFileDialog(ByRef pDlg As System.Windows.Forms.OpenFileDialog, _
                    ByRef pOwner As System.Windows.Forms.IWin32Window) As String

    Select Case pDlg.ShowDialog(pOwner)
      Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
        Return pDlg.FileName
      Case Else
        Return ""
    End Select
  End Function

#End Region

  ''' <summary>
  ''' csv파일 그리드에 불러온다.
  ''' </summary>
  Friend Function LoadCSVFile(ByRef gc As DevExpress.XtraGrid.GridControl, _
                              ByVal strFileName As String) As Boolean

    Dim cols() As DataColumn
    Dim col_val() As String
    Dim dr As DataRow
    Dim dt As DataTable
    Dim parser As FileIO.TextFieldParser = Nothing

    Try
      ' Encoding.Default is the system ANSI code page, so the file's text is decoded with that
      ' code page.
      parser = New FileIO.TextFieldParser(strFileName, System.Text.Encoding.Default)
      parser.TextFieldType = FileIO.FieldType.Delimited
      parser.SetDelimiters(",")
      col_val = Nothing

      ' All records are buffered first because the column count is known only once reading ends.
      Dim alist As New ArrayList
      '해당 텍스트파일이 끝날때까지...
      Do Until parser.EndOfData
        '한줄을 읽는다..
        col_val = parser.ReadFields()
        alist.Add(col_val)
      Loop
      '파일을 닫는다
      parser.Close()
      ' Nothing here means the file had no records, and the function returns False without a
      ' message.
      If col_val Is Nothing Then
        Return False
      End If

      ' The grid is unbound first, and if a later step fails it stays empty, since the catch does
      ' not restore it.
      gc.DataSource = Nothing

      dt = New DataTable("file")
      ' The column count comes from the last record read, so records of 2 and then 3 fields give 3
      ' columns, and the first row leaves column 2 empty.
      ReDim cols(col_val.Count - 1)
      '컬럼 지정
      For i As Integer = 0 To col_val.Count - 1
        ' Columns are named by position, "0", "1" and so on, and the first line is loaded as data,
        ' not as headers.
        cols(i) = New DataColumn(i.ToString)
      Next

      dt.BeginInit()
      dt.Columns.AddRange(cols)
      dt.EndInit()

      '값을 저장하기
      For i As Integer = 0 To alist.Count - 1
        dr = dt.NewRow
        col_val = CType(alist.Item(i), String())

        For j As Integer = 0 To col_val.Count - 1
          dr.Item(j) = col_val(j)
        Next
        dt.Rows.Add(dr)
      Next
      gc.DataSource = dt

      Erase cols
      alist = Nothing

    Catch ex As System.Exception
      ' Closing here releases the file when reading fails partway.
      If parser IsNot Nothing Then parser.Close()
      MsgBox(ex.Message, MsgBoxStyle.Critical, "mirezo")
      Return False
    End Try
    Return True

  End Function

  ''' <summary>
  ''' csv파일 데이타테블에 불러온다.
  ''' </summary>
  Friend Function LoadCSVFile(ByRef tbl As DataTable, _
                              ByVal strFileName As String) As Boolean

    Dim cols() As DataColumn
    Dim col_val() As String
    Dim dr As DataRow
    Dim parser As FileIO.TextFieldParser = Nothing

    Try
      parser = New FileIO.TextFieldParser(strFileName, System.Text.Encoding.Default)
      parser.TextFieldType = FileIO.FieldType.Delimited
      parser.SetDelimiters(",")
      col_val = Nothing

      Dim alist As New ArrayList
      '해당 텍스트파일이 끝날때까지...
      Do Until parser.EndOfData
        '한줄을 읽는다..
        col_val = parser.ReadFields()
        alist.Add(col_val)
      Loop
      '파일을 닫는다
      parser.Close()
      If col_val Is Nothing Then
        Return False
      End If

      ' Columns are added to the caller's table, so it must not already hold columns named "0",
      ' "1" and so on, or AddRange raises an error that ends in the message and False.
      ReDim cols(col_val.Count - 1)
      '컬럼 지정
      For i As Integer = 0 To col_val.Count - 1
        cols(i) = New DataColumn(i.ToString)
      Next

      tbl.BeginInit()
      tbl.Columns.AddRange(cols)
      tbl.EndInit()

      '값을 저장하기
      For i As Integer = 0 To alist.Count - 1
        dr = tbl.NewRow
        col_val = CType(alist.Item(i), String())

        For j As Integer = 0 To col_val.Count - 1
          dr.Item(j) = col_val(j)
        Next
        ' Rows are appended, so rows already in the table stay.
        tbl.Rows.Add(dr)
      Next
      Erase cols
      alist = Nothing

    Catch ex As System.Exception
      If parser IsNot Nothing Then parser.Close()
      MsgBox(ex.Message, MsgBoxStyle.Critical, "mirezo")
      Return False
    End Try
    Return True

  End Function

  ''' <summary>
  ''' xls파일 그리드 불러온다.
  ''' </summary>
  Friend Function LoadXLSFile(ByRef gc As DevExpress.XtraGrid.GridControl, _
                              ByVal strFileName As String) As Boolean

    Dim tbl As DataTable
    Dim adoCon As New ADODB.Connection
    Dim ret As Boolean
    Dim strConnstr As String = ""

    ' Callers must pass a name ending in .xls or .xlsx, as DataImport does, because any other
    ' extension leaves the connection string empty and Open fails into the message below.
    Dim type As String = strFileName.Substring(strFileName.LastIndexOf(".")).ToLower
    If type = ".xls" Then
      ' Jet 4.0 reads the older xls format while xlsx needs the ACE 12.0 provider, and the
      ' matching provider must be installed for Open to succeed.
      strConnstr = "provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & strFileName & "';Extended Properties=Excel 8.0;"
    ElseIf type = ".xlsx" Then
      strConnstr = "provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & strFileName & "';Extended Properties=Excel 12.0;"
    End If
    adoCon.ConnectionString = strConnstr
    adoCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
    '엑셀 Open
    Try
      adoCon.Open()
    Catch ex As System.Exception
      MsgBox("엑셀파일을 열지 못했습니다. 엑셀파일이 맞는지 확인하세요.", MsgBoxStyle.Critical, "mirezo")
      adoCon = Nothing
      Return False
    End Try

    tbl = New DataTable("file")
    ret = False
    ' Only the worksheet named Sheet is read, the trailing $ being how Jet and ACE address a
    ' worksheet, and only a positive return from mdGrid.GridDataBound counts as success and binds
    ' the table.
    If mdGrid.GridDataBound(adoCon, tbl, "SELECT * FROM [Sheet$]") > 0 Then
      gc.DataSource = tbl
      ret = True
    Else
      MsgBox("엑셀파일의 쉬트이름이 기본형식(Sheet)이어야 합니다.")
    End If
    ' The connection is closed on both outcomes, and on failure the grid keeps its earlier data
    ' source.
    adoCon.Close()
    adoCon = Nothing

    Return ret
  End Function

  ''' <summary>
  ''' xls파일 테이블에 읽기
  ''' </summary>
  Friend Function LoadXLSFile(ByRef tbl As DataTable, _
                              ByVal strFileName As String) As Boolean

    Dim adoCon As New ADODB.Connection
    Dim ret As Boolean
    Dim strConnstr As String = ""

    Dim type As String = strFileName.Substring(strFileName.LastIndexOf(".")).ToLower
    If type = ".xls" Then
      strConnstr = "provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & strFileName & "';Extended Properties=Excel 8.0;"
    ElseIf type = ".xlsx" Then
      strConnstr = "provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & strFileName & "';Extended Properties=Excel 12.0;"
    End If
    adoCon.ConnectionString = strConnstr
    adoCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
    '엑셀 Open
    Try
      adoCon.Open()
    Catch ex As System.Exception
      MsgBox("엑셀파일을 열지 못했습니다. 엑셀파일이 맞는지 확인하세요.", MsgBoxStyle.Critical, "mirezo")
      adoCon = Nothing
      Return False
    End Try
    ret = False
    If mdGrid.GridDataBound(adoCon, tbl, "SELECT * FROM [Sheet$]") > 0 Then
      ret = True
    Else
      MsgBox("엑셀파일의 쉬트이름이 기본형식(Sheet)이어야 합니다.")
    End If
    adoCon.Close()
    adoCon = Nothing

    Return ret
  End Function

End Module
