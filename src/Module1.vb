''' <summary>
''' Holds program-wide Boolean flags and a four-element string array.
''' </summary>
Module Module1
    Public NEO_monku(3) As String
    Public NEO_ON As Boolean
    Public NEO_WEB_ON As Boolean
    Public Pro_ON As Boolean

End Module
