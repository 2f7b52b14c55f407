''' <summary>
''' Holds a success flag together with a message text.
''' </summary>
Public Structure regenDb

    Public success As Boolean
    Public message As String

End Structure
