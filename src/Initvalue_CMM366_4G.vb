''' <summary>
''' Default register values of the 4G models. Their blocks lie at the same addresses as those of
''' CMM366-4G-DORMENIA-RF, so they share its tables.
''' </summary>
Public Class Initvalue_CMM366_4G
    Inherits Initvalue_CMM366_DORMENIA_RF
End Class
