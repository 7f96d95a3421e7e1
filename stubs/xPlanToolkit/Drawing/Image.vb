' Stand-in for the toolkit's image conversions (images kept as bytes in the archive).
Namespace xPlanToolkit.Drawing
    ''' <summary>
    ''' Converts an image to bytes in a given format and back; empty input gives Nothing.
    ''' </summary>
    Public NotInheritable Class Image
        Public NotInheritable Class Dialog
            Public Shared Function BitmapToBytes(img As System.Drawing.Image, format As System.Drawing.Imaging.ImageFormat) As Byte()
                If img Is Nothing Then Return Nothing
                Using ms As New System.IO.MemoryStream()
                    img.Save(ms, format)
                    Return ms.ToArray()
                End Using
            End Function

            Public Shared Function BytesToImg(bytes As Byte()) As System.Drawing.Image
                If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
                Using ms As New System.IO.MemoryStream(bytes)
                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                        Return New Bitmap(img)
                    End Using
                End Using
            End Function
        End Class
    End Class
End Namespace
