Option Compare Text

''' <summary>
''' filehash's window, saying instead that no Flash player could be made.
''' </summary>
Public Class failedflash
    Inherits filehash

    Public Sub New()
        MyBase.New()
        Label1.Text = "No Flash player was found on this computer. Please install one from www.macromedia.com/go/getflashplayer"
    End Sub
End Class
