Namespace Global.UserControl

    ''' <summary>
    ''' One configuration value of a page: its name, an editor chosen by CViewStyle, its unit, the
    ''' view text and the range. CValue is the register value; the number box, combo and text show
    ''' CValue / CNTScale with CNumPoint decimals, held to CNumMin..CNumMax; the track bar works on
    ''' the register value itself, CTrackMin..CTrackMax. The right-move values shift the editor and
    ''' the range text sideways.
    ''' </summary>
    Public Class EditConfig_
        Inherits System.Windows.Forms.UserControl

        ''' <summary>The spellings the pages use; each falls into one of the editors of ShowStyle.</summary>
        Public Enum CVType
            CView
            CView1
            CViewAdd
            Numeric
            Numeric_
            NumericUpDown
            CNum
            CNumber
            CV_Num
            CV_Number
            CV_Time
            Int
            LNumber
            NoPoint
            AC
            CName_CValue_CUnit
            CRNumShow
            CRSNumShow
            Track
            Track_
            TrackBar
            TBTrack_Mid
            CVTrack_Config
            Edit_TBar_Select
            ComboBox
            CComboNum
            Text_Conmbo
            Edit
            CEdit
            CVTextBox_Config
        End Enum

        ''' <summary>Raised whenever CValue changes, by the user or by code.</summary>
        Public Event CValueChange(ByVal sender As Object, ByVal e As EventArgs)

        Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown = New NumberBox
        Private WithEvents TrackBar1 As New System.Windows.Forms.TrackBar
        Private WithEvents ComboBox1 As New System.Windows.Forms.ComboBox
        Private WithEvents TextBox1 As New System.Windows.Forms.TextBox
        Private LblName As New Label, LblUnit As New Label, LblView As New Label, LblRange As New Label

        Private _Value As Long
        Private _Scale As Long = 1
        Private _Min As Double, _Max As Double = 100, _Inc As Double = 1, _Point As Double
        Private _NumRightMove As Long, _RangeRightMove As Long
        Private _View As String = "CView"
        Private _Style As CVType = CVType.CView
        Private Showing As Boolean

        Public Sub New()
            LblName.AutoSize = False
            LblName.TextAlign = ContentAlignment.MiddleLeft
            LblUnit.AutoSize = True
            LblView.AutoSize = True
            LblRange.AutoSize = True
            ComboBox1.DropDownStyle = ComboBoxStyle.DropDown
            TrackBar1.AutoSize = False
            Controls.AddRange(New Control() {LblName, NumericUpDown1, TrackBar1, ComboBox1, TextBox1, LblUnit, LblView, LblRange})
            Size = New Size(560, 28)
            ShowStyle()
        End Sub

        Public Property CName() As String
            Get
                Return LblName.Text
            End Get
            Set(ByVal value As String)
                LblName.Text = value
            End Set
        End Property

        Public Property CUnit() As String
            Get
                Return LblUnit.Text
            End Get
            Set(ByVal value As String)
                LblUnit.Text = value
                Arrange()
            End Set
        End Property

        Public Property CRange() As String
            Get
                Return LblRange.Text
            End Get
            Set(ByVal value As String)
                LblRange.Text = value
                Arrange()
            End Set
        End Property

        ''' <summary>A text the page shows beside the value (e.g. the value in other units); "CView" shows none.</summary>
        Public Property CView() As String
            Get
                Return _View
            End Get
            Set(ByVal value As String)
                _View = value
                LblView.Text = value
                LblView.Visible = value <> "" AndAlso value <> "CView"
                Arrange()
            End Set
        End Property

        Public Property CViewStyle() As CVType
            Get
                Return _Style
            End Get
            Set(ByVal value As CVType)
                _Style = value
                ShowStyle()
            End Set
        End Property

        ''' <summary>Register value per shown unit: 10 shows 35 as 3.5.</summary>
        Public Property CNTScale() As Long
            Get
                Return _Scale
            End Get
            Set(ByVal value As Long)
                _Scale = value
                ShowValue()
            End Set
        End Property

        Public Property CNumIncrement() As Double
            Get
                Return _Inc
            End Get
            Set(ByVal value As Double)
                _Inc = value
                NumericUpDown1.Increment = CDec(value)
                FillCombo()
            End Set
        End Property

        Public Property CNumMax() As Double
            Get
                Return _Max
            End Get
            Set(ByVal value As Double)
                _Max = value
                SetLimits()
            End Set
        End Property

        Public Property CNumMin() As Double
            Get
                Return _Min
            End Get
            Set(ByVal value As Double)
                _Min = value
                SetLimits()
            End Set
        End Property

        ''' <summary>Decimal places shown.</summary>
        Public Property CNumPoint() As Double
            Get
                Return _Point
            End Get
            Set(ByVal value As Double)
                _Point = value
                NumericUpDown1.DecimalPlaces = CInt(value)
                FillCombo()
                ShowValue()
            End Set
        End Property

        Public Property CTrackMax() As Double
            Get
                Return TrackBar1.Maximum
            End Get
            Set(ByVal value As Double)
                Showing = True
                TrackBar1.Maximum = CInt(value)
                TrackBar1.TickFrequency = Math.Max(1, (TrackBar1.Maximum - TrackBar1.Minimum) \ 10)
                Showing = False
                ShowValue()
            End Set
        End Property

        Public Property CTrackMin() As Double
            Get
                Return TrackBar1.Minimum
            End Get
            Set(ByVal value As Double)
                Showing = True
                TrackBar1.Minimum = CInt(value)
                TrackBar1.TickFrequency = Math.Max(1, (TrackBar1.Maximum - TrackBar1.Minimum) \ 10)
                Showing = False
                ShowValue()
            End Set
        End Property

        ''' <summary>Pixels the editor is moved to the right (negative: left).</summary>
        Public Property CNumRightMove() As Long
            Get
                Return _NumRightMove
            End Get
            Set(ByVal value As Long)
                _NumRightMove = value
                Arrange()
            End Set
        End Property

        ''' <summary>Pixels the range text is moved to the right (negative: left).</summary>
        Public Property CRangeRightMove() As Long
            Get
                Return _RangeRightMove
            End Get
            Set(ByVal value As Long)
                _RangeRightMove = value
                Arrange()
            End Set
        End Property

        ''' <summary>The register value, held to CNumMin..CNumMax times CNTScale.</summary>
        Public Property CValue() As Long
            Get
                Return _Value
            End Get
            Set(ByVal value As Long)
                SetValue(value)
            End Set
        End Property

        Private Sub SetValue(ByVal value As Long)
            Dim lo As Long = CLng(Math.Round(_Min * _Scale)), hi As Long = CLng(Math.Round(_Max * _Scale))
            If value > hi Then value = hi
            If value < lo Then value = lo
            Dim changed As Boolean = value <> _Value
            _Value = value
            ShowValue()
            If changed Then RaiseEvent CValueChange(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The value typed into the combo or text box, in shown units.</summary>
        Private Sub TakeText(ByVal s As String)
            SetValue(CLng(Math.Round(Val(s) * _Scale)))
            ShowValue()
        End Sub

        Private Function ValueText(ByVal v As Double) As String
            Return v.ToString("F" & CInt(_Point), Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Sub SetLimits()
            Showing = True
            NumericUpDown1.Maximum = CDec(Math.Max(_Max, _Min))
            NumericUpDown1.Minimum = CDec(_Min)
            Showing = False
            FillCombo()
            ShowValue()
        End Sub

        ''' <summary>The combo lists every step of the range when that is not too long a list.</summary>
        Private Sub FillCombo()
            ComboBox1.Items.Clear()
            If _Inc <= 0 OrElse (_Max - _Min) / _Inc > 1000 Then Return
            Dim n As Integer = CInt(Math.Floor((_Max - _Min) / _Inc + 0.000001))
            For i As Integer = 0 To n
                ComboBox1.Items.Add(ValueText(_Min + i * _Inc))
            Next
        End Sub

        Private Sub ShowValue()
            Showing = True
            Dim shown As Decimal = CDec(_Value) / _Scale
            NumericUpDown1.Value = Math.Min(Math.Max(shown, NumericUpDown1.Minimum), NumericUpDown1.Maximum)
            TrackBar1.Value = CInt(Math.Min(Math.Max(_Value, TrackBar1.Minimum), TrackBar1.Maximum))
            ComboBox1.Text = ValueText(shown)
            TextBox1.Text = ValueText(shown)
            Showing = False
        End Sub

        Private Sub ShowStyle()
            Dim track As Boolean, combo As Boolean, text As Boolean
            Select Case _Style
                Case CVType.Track, CVType.Track_, CVType.TrackBar, CVType.TBTrack_Mid, CVType.CVTrack_Config, CVType.Edit_TBar_Select
                    track = True
                Case CVType.ComboBox, CVType.CComboNum, CVType.Text_Conmbo
                    combo = True
                Case CVType.Edit, CVType.CEdit, CVType.CVTextBox_Config
                    text = True
            End Select
            TrackBar1.Visible = track
            ComboBox1.Visible = combo
            TextBox1.Visible = text
            NumericUpDown1.Visible = Not combo AndAlso Not text
            If track AndAlso Height < 45 Then Height = 45
            Arrange()
        End Sub

        Private Sub Arrange()
            Dim x As Integer = 150 + CInt(_NumRightMove)
            LblName.SetBounds(0, 3, Math.Max(0, x - 4), 22)
            If TrackBar1.Visible Then
                TrackBar1.SetBounds(x, 0, 150, 40)
                x += 154
            End If
            For Each c As Control In New Control() {NumericUpDown1, ComboBox1, TextBox1}
                c.SetBounds(x, 3, 80, 22)
            Next
            x += 84
            LblUnit.Location = New Point(x, 6)
            x = LblUnit.Right + 6
            If LblView.Visible Then
                LblView.Location = New Point(x, 6)
                x = LblView.Right + 6
            End If
            LblRange.Location = New Point(Math.Max(x, 300) + CInt(_RangeRightMove), 6)
        End Sub

        Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
            If Not Showing Then SetValue(CLng(Math.Round(NumericUpDown1.Value * _Scale)))
        End Sub

        Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.ValueChanged
            If Not Showing Then SetValue(TrackBar1.Value)
        End Sub

        Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
            If Not Showing AndAlso ComboBox1.SelectedIndex >= 0 Then TakeText(CStr(ComboBox1.SelectedItem))
        End Sub

        Private Sub Text_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.Validated, TextBox1.Validated
            TakeText(CType(sender, Control).Text)
        End Sub

        Private Sub Text_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBox1.KeyDown, TextBox1.KeyDown
            If e.KeyCode = Keys.Enter Then TakeText(CType(sender, Control).Text)
        End Sub

        ''' <summary>
        ''' The number box, ready for the next key after each write of its text. Mono's box marks its
        ''' own writes with ChangingText and clears the mark only in the TextChanged a write raises;
        ''' rewriting the text it already shows (a set CNumPoint, or a typed 5 shown again as 5) raises
        ''' none, so the user's next key was taken for the box's own write and never parsed.
        ''' </summary>
        Private Class NumberBox
            Inherits System.Windows.Forms.NumericUpDown

            Protected Overrides Sub UpdateEditText()
                MyBase.UpdateEditText()
                ChangingText = False
            End Sub
        End Class
    End Class

End Namespace
