' Marks this MasterForm-derived form as always printable.
Partial Public Class MSE101
    Inherits CommonForm.MasterForm

    ''' <summary>
    ''' The override returns a constant, so no form state affects printability.
    ''' </summary>
    Protected Overrides Function IsPrintable() As Boolean
        Return True
    End Function

End Class
