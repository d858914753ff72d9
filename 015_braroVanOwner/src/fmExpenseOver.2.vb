' Form that keeps the ADODB connection and integer key handed to its constructor in fields for
' later record work, and closes itself when its close button is clicked.
Imports ADODB

Partial Public Class fmExpenseOver
    Private mCon As Connection
    Private mIDX As Integer

    Public Sub New(con As ADODB.Connection, nIDX As Integer)
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        mCon = con
        mIDX = nIDX
    End Sub

    Private Sub fmExpenseOver_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub OpenRecord()

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
