''' <summary>
''' Never shown. Holds the translation page that MainMenu's dictionary chain reads and fills by
''' the element ids "result_box", "text" and "gt-submit".
''' </summary>
Public Class Form1

End Class
