''' <summary>
''' Thrown by LoadDrive when a drive list holds a log from a recorder type that the player does not
''' accept.
''' </summary>
Public Class InvalidLoadException
    Inherits ApplicationException


End Class
