''' <summary>
''' Shows a client's logged sessions, one row per line of the client's file, filled by Form1.
''' </summary>
Public Class Form2

End Class
