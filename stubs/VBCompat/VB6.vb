' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (Format and twip/pixel conversion).
Namespace Microsoft.VisualBasic.Compatibility
    Public Module VB6
        Private ReadOnly m_Dpi As Single = Graphics.FromHwnd(IntPtr.Zero).DpiX

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X * m_Dpi / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * 1440 / m_Dpi
        End Function
    End Module
End Namespace
