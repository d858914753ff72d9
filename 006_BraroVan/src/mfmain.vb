' Entry point that prepares application paths and the skin before any form exists, then runs the
' message loop with the splash form as the main form.
Imports braroVanOwner
Module mfmain

    Public Sub Main()

        mdBase.SetApplicationPath()
        mdBase.CreateSkin()

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New dlgSplash())
    End Sub


End Module
