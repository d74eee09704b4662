''' <summary>
''' Groups one Height value with its integer Spices and Rank fields.
''' </summary>
Public Structure HFRecord
    Public Spices As Integer
    Public Rank As Integer
    Public Height As Double
End Structure
