Namespace Global.MvBasic
    ''' <summary>
    ''' A check box that sits on a tool strip: a ToolStripControlHost around a CheckBox. Text and
    ''' BackColor pass to the check box through the host.
    ''' </summary>
    Public Class ToolStripCheckBox
        Inherits ToolStripControlHost

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            MyBase.New(New CheckBox)
            AddHandler CheckBox.CheckedChanged, AddressOf OnCheckedChanged
        End Sub

        Public ReadOnly Property CheckBox() As CheckBox
            Get
                Return CType(Control, CheckBox)
            End Get
        End Property

        Public Property Checked() As Boolean
            Get
                Return CheckBox.Checked
            End Get
            Set(ByVal value As Boolean)
                CheckBox.Checked = value
            End Set
        End Property

        Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(Me, e)
        End Sub
    End Class
End Namespace
