''' <summary>
''' Form class with no code of its own; main's fifth help button opens it.
''' </summary>
Public Class faq5

End Class
