' Adds or edits one tag row in the tagmain table. The caller sets dlgMFile and, for an existing
' tag, its index, name and memo before showing the form. On load the form loads its images from
' the book's image path and fills the text boxes from those properties. Saving checks the name,
' then writes through an ADODB recordset and raises DataADD. An empty index means add mode, in
' which the form stays open for further entries.
Imports sylaVio.modMAIN.drBOOKINFO
Imports sylaVio.cMBFile
Imports ADODB

Public Class dlgTagInput
    ''' <summary>
    ''' Raised once per successful save; IsAdd tells listeners whether tmIDX was just generated or
    ''' is the edited row's index.
    ''' </summary>
    Public Event DataADD(ByVal IsAdd As Boolean, ByVal tmIDX As String, ByVal tmName As String, ByVal tmMemo As String)
    Private _dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' Empty marks add mode; otherwise it holds the tmidx being edited. The dialog never sets it,
    ''' so after an add every later save also adds.
    ''' </summary>
    Private _dlgTMidx As String = ""
    Private _dlgTmName As String = ""
    Private _dlgTmMemo As String = ""

    Public Property dlgMFile() As sylaVio.cMBFile
        Get
            Return _dlgMFile
        End Get
        Set(ByVal value As sylaVio.cMBFile)
            _dlgMFile = value
        End Set
    End Property

    Public Property dlgTMidx() As String
        Get
            Return _dlgTMidx
        End Get
        Set(ByVal value As String)
            _dlgTMidx = value
        End Set
    End Property

    Public Property dlgTmName() As String
        Get
            Return _dlgTmName
        End Get
        Set(ByVal value As String)
            _dlgTmName = value
        End Set
    End Property

    Public Property dlgTmMemo() As String
        Get
            Return _dlgTmMemo
        End Get
        Set(ByVal value As String)
            _dlgTmMemo = value
        End Set
    End Property


    ''' <summary>
    ''' dlgMFile must be assigned before showing, because SetFormImage dereferences it first.
    ''' </summary>
    Private Sub dlgTagInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()
        DisplayData()
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog keeps the instance and its properties usable by the caller.
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' InvalidData returns True when input is acceptable; on either failure the typed text
        ' stays for correction.
        If Not InvalidData() Then Exit Sub
        If Not SaveData() Then Exit Sub

        ' Add mode clears the boxes for the next tag instead of closing.
        If dlgTMidx = "" Then  '신규추가
            txtTagName.Text = ""
            txtMemo.Text = ""
            txtTagName.Focus()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub DisplayData()
        txtTagName.Text = dlgTmName  '태그명
        txtMemo.Text = dlgTmMemo  '메   모
    End Sub

    Private Function SaveData() As Boolean
        Dim CRs As New ADODB.Recordset

        Dim bAdd As Boolean
        bAdd = (dlgTMidx = "")

        Dim strWhere As String
        If bAdd Then
            ' Add mode selects by uid only to get an updatable recordset for AddNew; existing rows
            ' are not changed.
            strWhere = "SELECT * FROM tagmain WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "'"
        Else
            strWhere = "SELECT * FROM tagmain WHERE tmidx='" & Replace(dlgTMidx, "'", "''") & "'"
        End If
        If Not mdDB.OpenQueryRecord(dlgMFile.MBookCon, CRs, strWhere) Then
            CRs = Nothing
            SaveData = False
        Else

            Dim strtmIDX As String = dlgTMidx

            With dlgMFile
                If bAdd Then
                    ' The counter is raised before the insert, so a counter of 7 on book B yields
                    ' tmidx "B_8"; it is persisted through UpdateUserKeyData only after CRs.Update
                    ' succeeds.
                    .UserKeyItemTag = .UserKeyItemTag + 1
                    strtmIDX = dlgMFile.MBookID & "_" & .UserKeyItemTag.ToString
                    CRs.AddNew()
                    CRs.Fields("tmidx").Value = strtmIDX
                    CRs.Fields("tmfixed").Value = False '사용자
                    CRs.Fields("tmtype").Value = enumTAGTYPE.ttHELP '사용자
                    CRs.Fields("uid").Value = dlgMFile.MBookID
                End If

                ' Concatenating with "" turns a Nothing Text into an empty string before trimming.
                CRs.Fields("tmname").Value = Trim("" & txtTagName.Text)  '태그명
                CRs.Fields("tmmemo").Value = Trim("" & txtMemo.Text)  '메   모

                CRs.Update()
                If bAdd Then .UpdateUserKeyData(enumKEYUPDATETYPE.enum_KEY_ITEMTAG)
                CRs.Close()
                CRs = Nothing

                ' The event carries the same trimmed values that were written to the row.
                RaiseEvent DataADD(bAdd, strtmIDX, Trim(txtTagName.Text), Trim(txtMemo.Text))

            End With
            Return True
        End If

    End Function


    Private Function InvalidData() As Boolean
        If Trim(txtTagName.Text) = "" Then
            MsgBox("태그명을 입력하세요.", MsgBoxStyle.Information, "태그")
            txtTagName.Focus()
            Return False
        End If
        ' Excluding the current tmidx lets an edited tag keep its own name; in add mode the index
        ' is empty, so every tag of the book is compared.
        If mdDB.IsDuplicateData(dlgMFile.MBookCon, "SELECT * FROM tagmain WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tmidx<>'" & Replace(dlgTMidx, "'", "''") & "' AND tmname='" & Replace(Trim(txtTagName.Text), "'", "''") & "'") Then
            MsgBox("이미 사용중인 계정과목입니다. 다른 이름을 입력하세요.", MsgBoxStyle.Information, "계정과목")
            txtTagName.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ico")
        Me.Text = "닥터북"
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)

        ' Button images are built from each control's Tag plus "_up.png" or "_dn.png"; the mouse
        ' handlers swap between the two.
        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")

    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, _
                btClose.MouseDown
        ' The replaced image is disposed because every press loads a new one from disk. sender is
        ' used late-bound as Object.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, _
            btClose.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Selecting all lets the user overwrite the name at once, also when validation sends focus
    ''' back here.
    ''' </summary>
    Private Sub txtTagName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagName.GotFocus
        txtTagName.SelectAll()
    End Sub

End Class
