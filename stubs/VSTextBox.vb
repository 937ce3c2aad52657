' Stand-in for the host's text box control: a label, a text box, and a left and a right image
' button. The properties that only the designer sets just hold their value.
Namespace CalreVo.Controls

    Public Enum eTextBoxDataType
        Text
        [Integer]
    End Enum

    Public Enum eTextBoxZero
        NotAllowed
        Allowed
    End Enum

    Public Class VSTextBox
        Inherits UserControl

        Public Event LeftButtonClick(sender As Object, e As EventArgs)
        Public Event RightButtonClick(sender As Object, e As EventArgs)

        Private ReadOnly _lbl As New Label With {.AutoSize = True}
        Private ReadOnly _txt As New TextBox
        Private ReadOnly _lbtn As New Button With {.Visible = False}
        Private ReadOnly _rbtn As New Button With {.Visible = False}
        Private _BoxLeft As Integer = 150
        Private _BoxWidth As Integer = 100
        Private _LabelUnderLine As Boolean
        Private _LbtnVisible As Boolean
        Private _RbtnVisible As Boolean

        Public Property Autoscaling As Boolean
        Public Property MinValue As Integer
        Public Property ShowTooltipOnText As Boolean
        Public Property ToolTipLButton As String
        Public Property ToolTipRButton As String
        Public Property ToolTipRButton2 As String
        Public Property ZeroValue As eTextBoxZero
        Public Property BoxDataType As eTextBoxDataType

        Public Sub New()
            Controls.AddRange({_lbl, _txt, _lbtn, _rbtn})
            AddHandler _lbtn.Click, Sub(s, e) RaiseEvent LeftButtonClick(Me, e)
            AddHandler _rbtn.Click, Sub(s, e) RaiseEvent RightButtonClick(Me, e)
            Placer()
        End Sub

        Public Property LabelText As String
            Get
                Return _lbl.Text
            End Get
            Set(value As String)
                _lbl.Text = value
            End Set
        End Property

        Public Property LabelFont As Font
            Get
                Return _lbl.Font
            End Get
            Set(value As Font)
                _lbl.Font = New Font(value, If(_LabelUnderLine, FontStyle.Underline, FontStyle.Regular))
            End Set
        End Property

        Public Property LabelUnderLine As Boolean
            Get
                Return _LabelUnderLine
            End Get
            Set(value As Boolean)
                _LabelUnderLine = value
                LabelFont = _lbl.Font
            End Set
        End Property

        Public Property BoxText As String
            Get
                Return _txt.Text
            End Get
            Set(value As String)
                _txt.Text = value
            End Set
        End Property

        ' The number in an Integer box; 0 when the text is not one.
        Public Property Value As Decimal
            Get
                Dim l_nombre As Integer
                If BoxDataType = eTextBoxDataType.Integer AndAlso Integer.TryParse(_txt.Text, l_nombre) Then Return l_nombre
                Return 0
            End Get
            Set(value As Decimal)
                _txt.Text = value.ToString
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return _txt.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                _txt.TextAlign = value
            End Set
        End Property

        Public Property BoxLeft As Integer
            Get
                Return _BoxLeft
            End Get
            Set(value As Integer)
                _BoxLeft = value
                Placer()
            End Set
        End Property

        Public Property BoxWidth As Integer
            Get
                Return _BoxWidth
            End Get
            Set(value As Integer)
                _BoxWidth = value
                Placer()
            End Set
        End Property

        Public Property LbtnImage As Image
            Get
                Return _lbtn.Image
            End Get
            Set(value As Image)
                _lbtn.Image = value
            End Set
        End Property

        Public Property RbtnImage As Image
            Get
                Return _rbtn.Image
            End Get
            Set(value As Image)
                _rbtn.Image = value
            End Set
        End Property

        Public Property LbtnVisible As Boolean
            Get
                Return _LbtnVisible
            End Get
            Set(value As Boolean)
                _LbtnVisible = value
                _lbtn.Visible = value
            End Set
        End Property

        Public Property RbtnVisible As Boolean
            Get
                Return _RbtnVisible
            End Get
            Set(value As Boolean)
                _RbtnVisible = value
                _rbtn.Visible = value
                Placer()
            End Set
        End Property

        ' Label on the left, the box from BoxLeft, the left button before it, the right button at
        ' the end of the box.
        Private Sub Placer()
            _lbl.Location = New Point(0, 3)
            _lbtn.SetBounds(0, 0, 20, 20)
            _txt.SetBounds(_BoxLeft, 0, _BoxWidth - If(_RbtnVisible, 20, 0), 20)
            _rbtn.SetBounds(_txt.Right, 0, 20, 20)
        End Sub

    End Class

End Namespace
