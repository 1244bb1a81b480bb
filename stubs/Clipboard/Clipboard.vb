' Stand-in for the three clipboard members the program calls (SetImage, ContainsImage, GetImage):
' Mono's X11 clipboard takes an image but hands none back. This keeps the last image in the program
' and hands it on to the system clipboard too. The build compiles it in only where not on Windows,
' so that the callers' unqualified Clipboard finds it before System.Windows.Forms.Clipboard.
Friend NotInheritable Class Clipboard
    Private Shared lastImage As Image

    Public Shared Sub SetImage(image As Image)
        lastImage = image
        Global.System.Windows.Forms.Clipboard.SetImage(image)
    End Sub

    Public Shared Function ContainsImage() As Boolean
        Return lastImage IsNot Nothing
    End Function

    Public Shared Function GetImage() As Image
        Return lastImage
    End Function
End Class
