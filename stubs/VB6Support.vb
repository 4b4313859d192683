' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.Support (the VB6 compatibility library, which Mono lacks): twips/pixels conversion.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private mTwipsX As Double = 0
        Private mTwipsY As Double = 0

        ' 1440 twips to the inch: 15 twips a pixel at 96 dpi; the screen's dpi when it can be read.
        Private Sub ReadDpi()
            If mTwipsX > 0 Then Exit Sub
            mTwipsX = 15 : mTwipsY = 15
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    If g.DpiX > 0 Then mTwipsX = 1440 / g.DpiX
                    If g.DpiY > 0 Then mTwipsY = 1440 / g.DpiY
                End Using
            Catch
            End Try
        End Sub

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            ReadDpi()
            Return X / mTwipsX
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            ReadDpi()
            Return Y / mTwipsY
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            ReadDpi()
            Return X * mTwipsX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            ReadDpi()
            Return Y * mTwipsY
        End Function

    End Module

End Namespace
