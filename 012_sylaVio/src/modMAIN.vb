' Types that other parts import from sylaVio.modMAIN (008 dlgTagInput: Imports sylaVio.modMAIN.drBOOKINFO).
Public Module modMAIN
    Public Class drBOOKINFO
        ' Kind of tagmain row (tmtype); 0 is the "지정안함" entry of dlgItemInput.
        Public Enum enumTAGTYPE As Integer
            ttHELP = 1
        End Enum
    End Class
End Module
