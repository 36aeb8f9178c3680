''' <summary>
''' Reaches AxHost's protected picture conversion so a bitmap can become a command bar button's
''' picture.
''' </summary>
Friend Class ConvertImage
    Inherits System.Windows.Forms.AxHost

    Public Sub New()
        MyBase.New("59EE46BA-677D-4D20-BF10-8D8067CB8B33")
    End Sub

    ''' <summary>
    ''' Mono has no COM and throws NotImplementedException here; the button then shows its caption
    ''' alone.
    ''' </summary>
    Public Shared Function Convert(ByVal image As System.Drawing.Image) As stdole.IPictureDisp
        Try
            Return CType(GetIPictureDispFromPicture(image), stdole.IPictureDisp)
        Catch ex As NotImplementedException
            Return Nothing
        End Try
    End Function
End Class
