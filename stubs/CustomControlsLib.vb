' Stand-in for CustomControlsLib, the maker's control library, which no registry serves.
' MyButton is a Button that toggles when CheckButton is set; MyTextBox is a TextBox with a
' numeric value kept in Text. The appearance properties that the designers set are kept as
' plain properties and draw nothing of their own.
Namespace CustomControlsLib

    Public Class cBlendItems
        Public Property iColor As Color()
        Public Property iPoint As Single()
    End Class

    Public Class DesignerRectTracker
        Public Property IsActive As Boolean
        Public Property TrackerRectangle As RectangleF
    End Class

    Public Class cCorners
        Public Property All As Short
        Public Property LowerLeft As Short
        Public Property LowerRight As Short
        Public Property UpperLeft As Short
        Public Property UpperRight As Short
    End Class

    Public Class cFocalPoints
        Public Property CenterPtX As Single
        Public Property CenterPtY As Single
        Public Property FocusPtX As Single
        Public Property FocusPtY As Single
    End Class

    Public Class MyButton
        Inherits Button

        Public Enum eFillType
            Solid
            LinearVertical
        End Enum
        Public Enum eShape
            Rectangle
        End Enum

        Public Event CheckedChanged(ByVal Sender As Object, ByVal e As EventArgs)
        Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As EventArgs)

        Private mChecked As Boolean
        Public Property CheckButton As Boolean
        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                BackColor = If(value, Color.Orange, SystemColors.Control)
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' The toggle comes first, so handlers of both events read the new state.
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If CheckButton Then Checked = Not Checked
            MyBase.OnClick(e)
            RaiseEvent ClickButtonArea(Me, e)
        End Sub

        Public Property BorderColor As Color
        Public Property CenterPtTracker As DesignerRectTracker
        Public Property FocusPtTracker As DesignerRectTracker
        Public Property ColorFillBlend As cBlendItems
        Public Property ColorFillBlendChecked As cBlendItems
        Public Property ColorFillSolid As Color
        Public Property ColorFillSolidChecked As Color
        Public ReadOnly Property Corners As New cCorners
        Public Property DimFactorGray As Integer
        Public Property DimFactorOver As Integer
        Public Property FillType As eFillType
        Public Property FillTypeChecked As eFillType
        Public ReadOnly Property FocalPoints As New cFocalPoints
        Public ReadOnly Property FocalPointsChecked As New cFocalPoints
        Public Property ForeColorChecked As Color
        Public Property ImageSize As Size
        Public Property Shape As eShape
        Public Property SideImage As Image
        Public Property SideImageAlign As ContentAlignment
        Public Property SideImageSize As Size
        Public Property TextMargin As Padding
        Public Property TextShadow As Color
        Public Property TextShadowChecked As Color
    End Class

    Public Class MyTextBox
        Inherits TextBox

        Public Property NumericValue As Double
            Get
                Return Val(Text)
            End Get
            Set(ByVal value As Double)
                Text = value.ToString(Globalization.CultureInfo.InvariantCulture)
            End Set
        End Property
        Public Property NumericValueInteger As Integer
            Get
                Return CInt(NumericValue)
            End Get
            Set(ByVal value As Integer)
                Text = value.ToString
            End Set
        End Property

        Public Property MinValue As Double
        Public Property MaxValue As Double
        Public Property Increment As Double
        Public Property ArrowsIncrement As Double
        Public Property RoundingStep As Double
        Public Property BackColor_Over As Color
        Public Property RectangleColor As Color
        Public Property RectangleStyle As ButtonBorderStyle
        Public Property ShadowColor As Color
    End Class

End Namespace
