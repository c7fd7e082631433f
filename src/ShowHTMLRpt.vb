''' <summary>
''' Declares no members here; the Print test expects it as the modal report window.
''' </summary>
Public Class ShowHTMLRpt
End Class
