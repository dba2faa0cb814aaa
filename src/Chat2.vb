''' <summary>
''' The same chat window for Spieler2: LogClient2.AddItem writes into it and Client keeps it beside
''' its game window.
''' </summary>
Public Class Chat2
    Inherits Chat1
End Class
