''' <summary>
''' The About → Version window. It only shows the version that the main window's title carries,
''' and closes with its close box.
''' </summary>
Public Class Version1

End Class
