Namespace TrackBarGUI
    ''' <summary>
    ''' A slider with its caption and value, bound to one INI entry. A value moved by the user is a
    ''' pending change: its entry stands once in Changes until the form saves or reloads.
    ''' </summary>
    Public Class TrackBarGUI
        Inherits UserControl

        Public Shared Changes As New List(Of String)

        Private WithEvents _trackBar As New TrackBar With {.Dock = DockStyle.Fill, .TickStyle = TickStyle.None}
        Private ReadOnly _captionLabel As New Label With {.Dock = DockStyle.Left, .Width = 160, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly _valueLabel As New Label With {.Dock = DockStyle.Right, .Width = 50, .TextAlign = ContentAlignment.MiddleRight}
        Private _section, _key, _defaultValue, _fileName As String
        Private _loading As Boolean

        Public Sub New()
            Size = New Size(640, 30)
            Controls.Add(_trackBar)
            Controls.Add(_captionLabel)
            Controls.Add(_valueLabel)
        End Sub

        ''' <summary>
        ''' Sets the range, the starting value and the caption. What unit and the two flags mean is
        ''' not known; they are kept as parameters only.
        ''' </summary>
        Public Sub InitParms(ByVal value As Integer, ByVal minimum As Integer, ByVal maximum As Integer, ByVal caption As String, ByVal unit As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean)
            _trackBar.Minimum = minimum
            _trackBar.Maximum = maximum
            _captionLabel.Text = caption
            ShowValue(value)
        End Sub

        ''' <summary>
        ''' Binds the slider to an INI entry, in the order of AppUtils.ReadIniValueOrDefault, and
        ''' shows the stored value.
        ''' </summary>
        Public Sub InitINI(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal fileName As String)
            _section = section
            _key = key
            _defaultValue = defaultValue
            _fileName = fileName
            ReloadINI()
        End Sub

        Public Sub ReloadINI()
            If _fileName Is Nothing Then Exit Sub
            ShowValue(CInt(Val(AppUtils.ReadIniValueOrDefault(_section, _key, _defaultValue, _fileName))))
        End Sub

        ''' <summary>
        ''' Writes the value back to its entry when it is a pending change.
        ''' </summary>
        Public Sub SaveINI()
            If Changes.Contains(ChangeEntry) Then AppUtils.WriteIniValue(_section, _key, _trackBar.Value.ToString, _fileName)
        End Sub

        Public ReadOnly Property ChangeEntry As String
            Get
                Return IO.Path.GetFileName(_fileName) & " [" & _section & "] " & _key
            End Get
        End Property

        ' A value outside the range is shown at the nearest end of it.
        Private Sub ShowValue(ByVal value As Integer)
            _loading = True
            _trackBar.Value = Math.Max(_trackBar.Minimum, Math.Min(_trackBar.Maximum, value))
            _valueLabel.Text = _trackBar.Value.ToString
            _loading = False
        End Sub

        Private Sub OnValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _trackBar.ValueChanged
            _valueLabel.Text = _trackBar.Value.ToString
            If Not _loading AndAlso _fileName IsNot Nothing AndAlso Not Changes.Contains(ChangeEntry) Then Changes.Add(ChangeEntry)
        End Sub
    End Class
End Namespace
