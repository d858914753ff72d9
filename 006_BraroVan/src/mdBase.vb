' Written for mfmain.Main, which calls it; nothing of this name was found in the project.
Module mdBase
    ' The runtime files (company.id, resource\, dbimages\) are looked up under CurDir.
    Friend Sub SetApplicationPath()
        ChDir(Application.StartupPath)
    End Sub

    ' The stand-in controls have no skins: the look is the system's visual styles.
    Friend Sub CreateSkin()
        Application.VisualStyleState = VisualStyles.VisualStyleState.ClientAndNonClientAreasEnabled
    End Sub
End Module
