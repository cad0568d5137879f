''' <summary>ラジオボタンのまとまり（InValue / OutValue は選ばれた ExRadioButton の Value）</summary>
Public Class ExPanel
    Inherits Panel

    ''' <summary>Value が一致する ExRadioButton を選ぶ</summary>
    Public WriteOnly Property InValue As Object
        Set(ByVal value As Object)
            Dim s As String = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            ' Every ExRadioButton directly in the panel is set, and only an exact match stays
            ' checked. With no match, all are unchecked. Buttons inside child containers are not
            ' reached.
            For Each rb As ExRadioButton In Controls.OfType(Of ExRadioButton)()
                rb.Checked = (rb.Value = s)
            Next
        End Set
    End Property

    ''' <summary>選ばれている ExRadioButton の Value（無ければ ""）</summary>
    Public ReadOnly Property OutValue As String
        Get
            ' Returns the first checked button in Controls order, or "" when none is checked.
            Dim rb As ExRadioButton = Controls.OfType(Of ExRadioButton)().FirstOrDefault(Function(r) r.Checked)
            Return If(rb Is Nothing, "", rb.Value)
        End Get
    End Property

End Class
