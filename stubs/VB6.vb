' Stand-in for the VB6 compatibility library, which these machines can't have: only the twip and
' pixel conversions that frmAlert calls, at the display's own resolution (1440 twips an inch).
Imports System.Drawing

Namespace Microsoft.VisualBasic.Compatibility
    Public Module VB6
        Private Const TwipsPerInch As Double = 1440

        Private Function DpiY() As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiY
            End Using
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * DpiY() / TwipsPerInch
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerInch / DpiY()
        End Function
    End Module
End Namespace
