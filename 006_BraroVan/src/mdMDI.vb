''' <summary>
''' Opens a form as the only MDI child of the main window: SetChildForm has CloseChildForm close and
''' dispose every current child, and only if that works does it parent, show and maximize the new
''' form and record its Name in gActiveFormName.
''' </summary>
Module mdMDI
    Friend gActiveFormName As String = ""

    Function SetChildForm(ByRef pMDI As BraroVanMain, ByVal pFrm As Form) As Boolean
        Dim ii As Integer = 0

        SetChildForm = False
        Try
            If CloseChildForm(pMDI) = True Then
                gActiveFormName = pFrm.Name
                pFrm.MdiParent = pMDI
                pFrm.Show()
                pFrm.WindowState = FormWindowState.Maximized
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    Function CloseChildForm(ByRef pMDI As BraroVanMain) As Boolean
        On Error GoTo Error1

        Dim childFrm As Form

        For Each childFrm In pMDI.MdiChildren
            childFrm.Close()
            childFrm.Dispose()
            childFrm = Nothing
        Next

        ' Returning here keeps the Error1 handler below from running when every child closed
        ' without error.
        Return True

Error1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "화면닫기 오류")
        On Error GoTo 0
        Err.Clear()
        CloseChildForm = False
        Return False

    End Function


End Module
