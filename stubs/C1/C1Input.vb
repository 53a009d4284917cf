' Stand-in for the ComponentOne input controls (namespace C1.Win.C1Input): C1TextBox, C1DateEdit,
' C1NumericEdit and C1PictureBox on Windows Forms TextBox/PictureBox, with Value, ValueIsDbNull,
' EmptyAsNull, display formats and edit masks as the program uses them.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

Namespace C1.Win.C1Input

    Public Enum FormatTypeEnum
        DefaultFormat = 0
        CustomFormat = 2
        GeneralNumber = 3
        Currency = 4
        FixedPoint = 5
        Percent = 7
        [Integer] = 8
        NumericGeneralNumber = 9
        LongDate = 10
        LongDateTime = 11
        LongDateShortTime = 12
        ShortDate = 18
    End Enum

    <Flags> Public Enum FormatInfoInheritFlags
        None = 0
    End Enum

    <Flags> Public Enum PreValidationInheritFlags
        None = 0
    End Enum

    <Flags> Public Enum DropDownControlButtonFlags
        None = 0
        UpDown = 1
        DropDown = 2
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatTypeEnum
        Public Property CustomFormat As String = ""
        Public Property Inherit As FormatInfoInheritFlags
        Public Property NullText As String = ""
    End Class

    Public Class MaskInfo
        Public Property SaveLiterals As Boolean = True
    End Class

    Public Class PreValidation
        Public Property Inherit As PreValidationInheritFlags
    End Class

    Public Class CalendarInfo
        Public Property CurrentCulture As CultureInfo = CultureInfo.CurrentCulture
        Public Property DayNameLength As Integer
        Public Property Font As System.Drawing.Font
        Public Property MinDate As Date = Date.MinValue
    End Class

    ''' A text box whose Value is the text (without mask literals), or DBNull when empty and EmptyAsNull.
    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private _value As Object = DBNull.Value
        Private _editMask As String = ""

        Public Property EmptyAsNull As Boolean
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property MaskInfo As New MaskInfo
        Public ReadOnly Property PreValidation As New PreValidation
        Public Property Label As Control
        Public Property ImagePadding As Padding
        Public Property NullText As String = ""
        ''' <summary>
        ''' DataType is only stored on C1TextBox itself: its ParseText returns the text unchanged,
        ''' so Value stays a string, whereas the ComponentOne text box converts the input to
        ''' DataType.
        ''' </summary>
        Public Property DataType As Type = GetType(String)
        Public Property FormatType As FormatTypeEnum

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property EditMask As String
            Get
                Return _editMask
            End Get
            Set(v As String)
                Dim raw = RawText()
                _editMask = If(v, "")
                Text = ApplyMask(raw)
            End Set
        End Property

        ' The mask that shapes the text: the edit mask, else a custom display format made of 9s.
        Private ReadOnly Property Mask As String
            Get
                If _editMask <> "" Then Return _editMask
                If DisplayFormat.FormatType = FormatTypeEnum.CustomFormat AndAlso DisplayFormat.CustomFormat.Contains("9") Then Return DisplayFormat.CustomFormat
                Return ""
            End Get
        End Property

        Private Shared Function IsSlot(c As Char) As Boolean
            Return "90#LA?a&C".IndexOf(c) >= 0
        End Function

        ' The text (or t) without the mask's literal characters.
        Private Function RawText(Optional t As String = Nothing) As String
            t = If(t, Text)
            If Mask = "" Then Return t
            Dim lits = Mask.Where(Function(c) Not IsSlot(c)).ToArray()
            Return New String(t.Where(Function(c) Array.IndexOf(lits, c) < 0).ToArray())
        End Function

        Private Function ApplyMask(raw As String) As String
            If Mask = "" OrElse raw = "" Then Return raw
            Dim sb As New System.Text.StringBuilder, i = 0
            For Each c In Mask
                If IsSlot(c) Then
                    sb.Append(If(i < raw.Length, raw(i), " "c)) : i += 1
                Else
                    sb.Append(c)
                End If
            Next
            If i < raw.Length Then sb.Append(raw.Substring(i))
            Return sb.ToString()
        End Function

        ''' Parses the text into a value (DBNull when empty and EmptyAsNull); throws on bad input.
        Protected Overridable Function ParseText(t As String) As Object
            Return t
        End Function

        ''' The value of an empty box when EmptyAsNull is off.
        Protected Overridable Function EmptyValue() As Object
            Return ""
        End Function

        ''' Formats a value for showing.
        Protected Overridable Function FormatValue(v As Object) As String
            ' A null or DBNull value shows as an empty box here, and NullText and
            ' DisplayFormat.NullText are never displayed; the ComponentOne box shows that null
            ' text instead.
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return ApplyMask(RawText(v.ToString()))
        End Function

        Public Property Value As Object
            Get
                If Focused Then Commit(False)
                Return _value
            End Get
            Set(v As Object)
                _value = If(v, DBNull.Value)
                MyBase.Text = FormatValue(_value)
            End Set
        End Property

        Public Property ValueIsDbNull As Boolean
            Get
                Return IsDBNull(Value)
            End Get
            Set(v As Boolean)
                If v Then Value = DBNull.Value
            End Set
        End Property

        ' Takes the typed text as the value; with reformat, shows it again in the display format.
        Private Sub Commit(reformat As Boolean)
            Dim raw = RawText()
            If raw.Trim() = "" Then
                _value = If(EmptyAsNull, DBNull.Value, EmptyValue())
            Else
                Try
                    _value = ParseText(If(_editMask <> "" AndAlso MaskInfo.SaveLiterals, Text, raw))
                Catch ex As FormatException
                    Return
                End Try
            End If
            If reformat Then MyBase.Text = FormatValue(_value)
        End Sub

        ' Mono's form validates every box when it closes; as on Windows, a box is validated when it is left.
        Private _left As Boolean

        Protected Overrides Sub OnLeave(e As EventArgs)
            _left = True
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            Commit(True)
            If _left Then MyBase.OnValidating(e)
            _left = False
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not Focused Then Commit(False)
            MyBase.OnTextChanged(e)
        End Sub

        Public Overloads Sub Clear()
            Value = DBNull.Value
        End Sub
    End Class

    ''' A date box: Value is a Date, or DBNull when empty.
    Public Class C1DateEdit
        Inherits C1TextBox

        Public Property Calendar As New CalendarInfo
        Public Property AllowSpinLoop As Boolean
        Public Property AutoOpen As Boolean

        Public Sub New()
            FormatType = FormatTypeEnum.ShortDate
            DataType = GetType(Date)
            Value = DBNull.Value
        End Sub

        Protected Overrides Function EmptyValue() As Object
            Return DBNull.Value
        End Function

        Protected Overrides Function ParseText(t As String) As Object
            Return Date.Parse(t, CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Function FormatValue(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim d = CDate(v)
            ' Only the three long formats are told apart. CustomFormat and every other format type
            ' fall back to the short date, whereas the ComponentOne date box formats with the
            ' custom format string.
            Select Case FormatType
                Case FormatTypeEnum.LongDate : Return d.ToLongDateString()
                Case FormatTypeEnum.LongDateTime : Return d.ToLongDateString() & " " & d.ToLongTimeString()
                Case FormatTypeEnum.LongDateShortTime : Return d.ToLongDateString() & " " & d.ToShortTimeString()
                Case Else : Return d.ToShortDateString()
            End Select
        End Function
    End Class

    ''' A number box: Value is a number of DataType (Double by default); Percent shows a fraction as percent.
    Public Class C1NumericEdit
        Inherits C1TextBox

        ''' <summary>
        ''' VisibleButtons is only stored, so no spin or drop-down buttons appear beside the box,
        ''' unlike the ComponentOne numeric box, which draws the buttons it names.
        ''' </summary>
        Public Property VisibleButtons As DropDownControlButtonFlags
        Public Property AllowSpinLoop As Boolean

        Public Sub New()
            DataType = GetType(Double)
            TextAlign = HorizontalAlignment.Right
            Value = 0.0R
        End Sub

        Protected Overrides Function EmptyValue() As Object
            Return Convert.ChangeType(0, DataType)
        End Function

        Protected Overrides Function ParseText(t As String) As Object
            Dim s = t.Trim().Replace(CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol, "").Replace("%", "").Trim()
            If s.StartsWith("(") AndAlso s.EndsWith(")") Then s = "-" & s.Trim("("c, ")"c)
            Dim d = Double.Parse(s, NumberStyles.Any, CultureInfo.CurrentCulture)
            If FormatType = FormatTypeEnum.Percent Then d /= 100
            Return Convert.ChangeType(d, DataType)
        End Function

        Protected Overrides Function FormatValue(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim d = Convert.ToDouble(v)
            Select Case FormatType
                Case FormatTypeEnum.Currency : Return d.ToString("C")
                Case FormatTypeEnum.Percent : Return (d * 100).ToString("0.##") & "%"
                Case FormatTypeEnum.FixedPoint : Return d.ToString("F2")
                Case FormatTypeEnum.Integer : Return d.ToString("0")
                Case Else : Return d.ToString()
            End Select
        End Function
    End Class

    Public Class C1PictureBox
        Inherits PictureBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
