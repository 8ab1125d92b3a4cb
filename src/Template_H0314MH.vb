' Declares a GrapeCity MultiRow template class, which runs InitializeComponent whenever an
' instance is constructed.
Imports GrapeCity.Win.MultiRow

Public Class Template_H0314MH
    Inherits GrapeCity.Win.MultiRow.Template

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
