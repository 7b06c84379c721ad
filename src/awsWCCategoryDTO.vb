''' <summary>
''' Holds a name and an integer ID as a plain, behaviorless record.
''' </summary>
Public Class awsWCCategoryDTO
    Public Property Name As String
    Public Property ID As Integer
End Class
