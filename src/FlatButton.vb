''' <summary>
''' The Go button: a plain Button whose flat look is set in Main's designer.
''' </summary>
Public Class FlatButton
    Inherits Button

End Class
