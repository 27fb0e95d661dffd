Option Explicit On
Option Infer On


''' <summary> 
''' Funktionen für Anlegen und Ändern der Datenbank
''' </summary>

Public Class DB

End Class
