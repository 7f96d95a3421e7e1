' Stand-in for the toolkit's multi-format input: a caption and one edit control chosen by Format.
Namespace xPlanToolkit.Windows.Form
    ''' <summary>
    ''' A user control that pairs a caption label, shown only while Caption is not empty, with one
    ''' edit control built by BuildEdit: a DateTimePicker for the Date format, else a TextBox that
    ''' is reformatted on leaving when the format is Numeric. Each setting is kept in a field and
    ''' pushed onto the current edit by ApplySettings. That way a setting survives a Format change,
    ''' which disposes the old edit and builds a new one without carrying its value over. Numbers
    ''' are parsed and formatted in the current culture with € as currency symbol, using C or N plus
    ''' NumDigitAfterDecimal: 1234.5 with two digits in N shows as 1,234.50 in an English culture.
    ''' NumericFormat and NumDigitAfterDecimal read Value and write it back, so the shown text is
    ''' reformatted.
    ''' </summary>
    Public Class MultiBox
        Inherits UserControl

        Private ReadOnly lbl As New Label With {.AutoSize = True, .Dock = DockStyle.Left, .Visible = False, .TextAlign = ContentAlignment.MiddleLeft}
        Private edit As Control
        Private m_Format As xPlanToolkit.Drawing.Format.Common.Value = xPlanToolkit.Drawing.Format.Common.Value.Text
        Private m_NumericFormat As xPlanToolkit.Drawing.Format.Common.Numeric = xPlanToolkit.Drawing.Format.Common.Numeric.Number
        Private m_Digits As Short = 2
        Private m_DateFormat As DateTimePickerFormat = DateTimePickerFormat.Short
        Private m_Multiline As Boolean
        Private m_ScrollBars As ScrollBars = ScrollBars.None
        Private m_TextAlign As HorizontalAlignment = HorizontalAlignment.Left
        Private m_BackColor As Color = SystemColors.Window
        Private m_ForeColor As Color = SystemColors.ControlText

        Public Property BackColor_OnEnter As Color = SystemColors.Window
        Public Property BackColor_OnLeave As Color = SystemColors.Window
        ' Kept for a list format, which no caller uses.
        Public Property DropDownStyle As ComboBoxStyle = ComboBoxStyle.DropDownList
        Public Property ListValueEmpty As String = ""
        Public Property ValueOnError As String = ""

        Public Sub New()
            Size = New Size(100, 20)
            Controls.Add(lbl)
            BuildEdit()
        End Sub

        Public Property Caption As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value
                lbl.Visible = Not String.IsNullOrEmpty(value)
            End Set
        End Property

        Public Property Format As xPlanToolkit.Drawing.Format.Common.Value
            Get
                Return m_Format
            End Get
            Set(value As xPlanToolkit.Drawing.Format.Common.Value)
                If value = m_Format Then Return
                m_Format = value
                BuildEdit()
            End Set
        End Property

        Public Property NumericFormat As xPlanToolkit.Drawing.Format.Common.Numeric
            Get
                Return m_NumericFormat
            End Get
            Set(value As xPlanToolkit.Drawing.Format.Common.Numeric)
                Dim v As Object = Me.Value
                m_NumericFormat = value
                Me.Value = v
            End Set
        End Property

        Public Property NumDigitAfterDecimal As Short
            Get
                Return m_Digits
            End Get
            Set(value As Short)
                Dim v As Object = Me.Value
                m_Digits = value
                Me.Value = v
            End Set
        End Property

        Public Property DateFormat As DateTimePickerFormat
            Get
                Return m_DateFormat
            End Get
            Set(value As DateTimePickerFormat)
                m_DateFormat = value
                ApplySettings()
            End Set
        End Property

        Public Property Multiline As Boolean
            Get
                Return m_Multiline
            End Get
            Set(value As Boolean)
                m_Multiline = value
                ApplySettings()
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return m_ScrollBars
            End Get
            Set(value As ScrollBars)
                m_ScrollBars = value
                ApplySettings()
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return m_TextAlign
            End Get
            Set(value As HorizontalAlignment)
                m_TextAlign = value
                ApplySettings()
            End Set
        End Property

        Public Property ControlBackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(value As Color)
                m_BackColor = value
                ApplySettings()
            End Set
        End Property

        Public Property ControlForeColor As Color
            Get
                Return m_ForeColor
            End Get
            Set(value As Color)
                m_ForeColor = value
                ApplySettings()
            End Set
        End Property

        ' Text: the text. Numeric: a Double (0 when the text is no number). Date: the picked date.
        Public Property Value As Object
            Get
                Select Case m_Format
                    Case xPlanToolkit.Drawing.Format.Common.Value.Numeric : Return ParseNumber(edit.Text)
                    Case xPlanToolkit.Drawing.Format.Common.Value.Date : Return CType(edit, DateTimePicker).Value
                    Case Else : Return edit.Text
                End Select
            End Get
            Set(value As Object)
                Select Case m_Format
                    Case xPlanToolkit.Drawing.Format.Common.Value.Numeric
                        Dim d As Double = 0
                        If TypeOf value Is String Then d = ParseNumber(value) Else If value IsNot Nothing AndAlso Not IsDBNull(value) Then d = CDbl(value)
                        edit.Text = FormatNumber(d)
                    Case xPlanToolkit.Drawing.Format.Common.Value.Date
                        If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CStr(value) <> "" Then CType(edit, DateTimePicker).Value = CDate(value)
                    Case Else
                        edit.Text = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
                End Select
            End Set
        End Property

        Private Function NumberInfo() As System.Globalization.NumberFormatInfo
            Dim nfi As System.Globalization.NumberFormatInfo = CType(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
            nfi.CurrencySymbol = "€"
            Return nfi
        End Function

        Private Function FormatNumber(d As Double) As String
            Dim f As String = If(m_NumericFormat = xPlanToolkit.Drawing.Format.Common.Numeric.Euro, "C", "N")
            Return d.ToString(f & m_Digits, NumberInfo())
        End Function

        Private Function ParseNumber(text As String) As Double
            Dim d As Double
            If Double.TryParse(text, System.Globalization.NumberStyles.Currency, NumberInfo(), d) Then Return d
            Return 0
        End Function

        Private Sub BuildEdit()
            If edit IsNot Nothing Then
                Controls.Remove(edit)
                edit.Dispose()
            End If
            If m_Format = xPlanToolkit.Drawing.Format.Common.Value.Date Then
                edit = New DateTimePicker()
            Else
                edit = New TextBox()
                If m_Format = xPlanToolkit.Drawing.Format.Common.Value.Numeric Then
                    edit.Text = FormatNumber(0)
                    AddHandler edit.Leave, Sub() edit.Text = FormatNumber(ParseNumber(edit.Text))
                End If
            End If
            edit.Dock = DockStyle.Fill
            AddHandler edit.Enter, Sub() edit.BackColor = BackColor_OnEnter
            AddHandler edit.Leave, Sub() edit.BackColor = BackColor_OnLeave
            Controls.Add(edit)
            edit.BringToFront()
            ApplySettings()
        End Sub

        Private Sub ApplySettings()
            If edit Is Nothing Then Return
            edit.BackColor = m_BackColor
            edit.ForeColor = m_ForeColor
            If TypeOf edit Is TextBox Then
                With CType(edit, TextBox)
                    .Multiline = m_Multiline
                    .ScrollBars = m_ScrollBars
                    .TextAlign = m_TextAlign
                End With
            Else
                CType(edit, DateTimePicker).Format = m_DateFormat
            End If
        End Sub
    End Class
End Namespace
