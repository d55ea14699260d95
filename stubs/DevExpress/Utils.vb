' Stand-in for the DevExpress.Utils and DevExpress.Data namespaces, written from the program's callers on plain
' Windows Forms (see the README's Stand-ins section). Appearance and format objects keep what is set on them.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum EditorShowMode
        [Default]
        MouseDown
        MouseUp
        Click
        MouseDownFocused
    End Enum

    ''' <summary>How a value is turned into text: a .NET format string applied by FormatType.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType = FormatType.None
        Public Property FormatString As String = ""

        Friend Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatType = FormatType.None OrElse FormatString = "" Then Return Convert.ToString(value)
            Try
                If FormatString.Contains("{0") Then Return String.Format(FormatString, value)
                If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
            Catch ex As FormatException
            End Try
            Return Convert.ToString(value)
        End Function
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment = HorzAlignment.Default
        Public Property WordWrap As WordWrap = WordWrap.Default
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>Colours, font and alignment of one part of a control; setting a value marks it as used.</summary>
    Public Class AppearanceObject
        Private _font As Font, _foreColor, _backColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor2 As Color
        Public Property BorderColor As Color

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                ' No UseForeColor flag is kept here, so ApplyTo puts on any colour that is not
                ' empty; DevExpress marks Options.UseForeColor when the colour is set.
                _foreColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Options.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        ''' <summary>Puts the used values on a cell style.</summary>
        Friend Sub ApplyTo(style As DataGridViewCellStyle)
            If Options.UseFont AndAlso _font IsNot Nothing Then style.Font = _font
            If Not _foreColor.IsEmpty Then style.ForeColor = _foreColor
            If Options.UseBackColor AndAlso Not _backColor.IsEmpty Then style.BackColor = _backColor
            Select Case TextOptions.HAlignment
                Case HorzAlignment.Near : style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : style.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        End Sub

        ''' <summary>Puts the used font and colours on a control.</summary>
        Friend Sub ApplyTo(control As Control)
            If Options.UseFont AndAlso _font IsNot Nothing Then control.Font = _font
            If Not _foreColor.IsEmpty Then control.ForeColor = _foreColor
            If Options.UseBackColor AndAlso Not _backColor.IsEmpty Then control.BackColor = _backColor
        End Sub
    End Class

    Public Class AppearanceObjectEx
        Inherits AppearanceObject
    End Class

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys

        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Structure PointFloat
        Public Property X As Single
        Public Property Y As Single

        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

End Namespace

Namespace DevExpress.Utils.Drawing

    ''' <summary>What a row indicator cell shows.</summary>
    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String = ""
        Public Property IsRowIndicator As Boolean
    End Class

End Namespace

Namespace DevExpress.Utils.Win

    Public Interface IPopupControl
        ReadOnly Property PopupWindow As Control
    End Interface

End Namespace

Namespace DevExpress.Data

    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum

    Public Enum CustomSummaryProcess
        Start
        Calculate
        Finalize
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        [DateTime]
        [String]
        [Boolean]
        [Object]
    End Enum

    Public Delegate Sub OperationCompleted(arguments As Object)

    ''' <summary>One step of a custom summary: Start, then Calculate for each row, then Finalize.</summary>
    Public Class CustomSummaryEventArgs
        Inherits EventArgs
        Public Property SummaryProcess As CustomSummaryProcess
        Public Property RowHandle As Integer
        Public Property FieldValue As Object
        Public Property TotalValue As Object
        Public Property Item As Object
    End Class

End Namespace
