' Stand-in for the outside ColorPicker library that the Settings window uses: a small dialog
' holding the colour in RGB, whose pick is handed to WinForms' ColorDialog.
Namespace ColorPicker

    Public Class cp
        Inherits Form

        Private ReadOnly _header As New Label
        Private ReadOnly _label As New Label
        Private ReadOnly _swatch As New Label
        Private ReadOnly _pick As New Button
        Private ReadOnly _ok As New Button
        Private ReadOnly _cancel As New Button

        Public Sub New()
            Text = "Color"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False
            MaximizeBox = False
            ClientSize = New Size(260, 130)
            _header.SetBounds(10, 8, 240, 18)
            _label.SetBounds(10, 32, 110, 18)
            _swatch.SetBounds(130, 30, 50, 24)
            _swatch.BorderStyle = BorderStyle.FixedSingle
            _pick.SetBounds(190, 30, 60, 24)
            _pick.Text = "Pick..."
            _ok.SetBounds(90, 90, 75, 26)
            _ok.Text = "OK"
            _ok.DialogResult = DialogResult.OK
            _cancel.SetBounds(175, 90, 75, 26)
            _cancel.Text = "Cancel"
            _cancel.DialogResult = DialogResult.Cancel
            AcceptButton = _ok
            CancelButton = _cancel
            Controls.AddRange(New Control() {_header, _label, _swatch, _pick, _ok, _cancel})
            AddHandler _pick.Click, AddressOf Pick
        End Sub

        Public Property HeaderText() As String
            Get
                Return _header.Text
            End Get
            Set(ByVal value As String)
                _header.Text = value
            End Set
        End Property

        Public Property DialogLabel() As String
            Get
                Return _label.Text
            End Get
            Set(ByVal value As String)
                _label.Text = value
            End Set
        End Property

        Public Property RGB() As Color
            Get
                Return _swatch.BackColor
            End Get
            Set(ByVal value As Color)
                _swatch.BackColor = value
            End Set
        End Property

        Private Sub Pick(ByVal sender As Object, ByVal e As EventArgs)
            Using dialog As New ColorDialog
                dialog.FullOpen = True
                dialog.Color = RGB
                If dialog.ShowDialog(Me) = DialogResult.OK Then RGB = dialog.Color
            End Using
        End Sub
    End Class

End Namespace
