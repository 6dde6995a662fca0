' Stand-in for the DevExpress WinForms editors (DevExpress.XtraEditors, DevExpress.Utils), which no
' registry here serves: plain WinForms controls with only the members that the PDS forms use.
' Fonts and colours set through Appearance go straight onto the control.
Imports System.ComponentModel

Namespace DevExpress.Utils

    ''' <summary>
    ''' TextOptions in this stub only store VAlignment and WordWrap and never change how the owner
    ''' draws its text. In DevExpress these options govern the text layout when UseTextOptions is
    ''' set.
    ''' </summary>
    Public Enum VertAlignment
        [Default]
        Center
    End Enum

    Public Enum WordWrap
        [Default]
        NoWrap
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceObject
        Private ReadOnly owner As Control

        Public Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BorderColor As Color

        Public Property BackColor As Color
            Get
                Return owner.BackColor
            End Get
            Set(value As Color)
                owner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return owner.ForeColor
            End Get
            Set(value As Color)
                owner.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return owner.Font
            End Get
            Set(value As Font)
                owner.Font = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
    End Enum

    Public Class ImageOptions
        Private ReadOnly apply As Action(Of Image)
        Private _image As Image

        Friend Sub New(apply As Action(Of Image))
            Me.apply = apply
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                apply(value)
            End Set
        End Property
    End Class

    ''' <summary>A panel that draws a one-pixel border unless BorderStyle is NoBorder.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles

        Public Sub New()
            Appearance = New Utils.AppearanceObject(Me)
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property Appearance As Utils.AppearanceObject

        Public Shadows Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _borderStyle <> Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder Then
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, If(Appearance.BorderColor.IsEmpty, Color.Silver, Appearance.BorderColor), ButtonBorderStyle.Solid)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A label that sizes itself to its text unless AutoSizeMode is None.</summary>
    Public Class LabelControl
        Inherits Label

        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            Appearance = New Utils.AppearanceObject(Me)
            ImageOptions = New ImageOptions(Sub(image) Me.Image = image)
        End Sub

        Public ReadOnly Property Appearance As Utils.AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = value <> LabelAutoSizeMode.None
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            Appearance = New Utils.AppearanceObject(Me)
            ImageOptions = New ImageOptions(Sub(image) Me.Image = image)
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public ReadOnly Property Appearance As Utils.AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions
    End Class

    ''' <summary>The Properties object that the designers begin and end initialising.</summary>
    Public Class EditorProperties
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEditProperties
        Inherits EditorProperties

        Private ReadOnly owner As CheckEdit

        Friend Sub New(owner As CheckEdit)
            Me.owner = owner
            Appearance = New Utils.AppearanceObject(owner)
        End Sub

        Public ReadOnly Property Appearance As Utils.AppearanceObject

        Public Property Caption As String
            Get
                Return owner.Text
            End Get
            Set(value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    ''' <summary>A check box whose EditValue True or False ticks it.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New CheckEditProperties(Me)
        End Sub

        Public ReadOnly Property Properties As CheckEditProperties

        ''' <summary>
        ''' EditValue here goes through CBool, so only values that convert to Boolean are accepted.
        ''' DevExpress compares EditValue with Properties.ValueChecked and ValueUnchecked instead.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = CBool(value)
            End Set
        End Property
    End Class

    Public Class PictureEditProperties
        Inherits EditorProperties

        Public Property ShowCameraMenuItem As Global.DevExpress.XtraEditors.Controls.CameraMenuItemVisibility
    End Class

    ''' <summary>A picture box whose EditValue is the image it shows.</summary>
    Public Class PictureEdit
        Inherits PictureBox

        Public ReadOnly Property Properties As New PictureEditProperties

        ''' <summary>
        ''' Only an Image shows in this stub, and any other value, such as a byte array, clears the
        ''' picture. DevExpress's PictureEdit also shows a byte array as an image.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
    End Class

End Namespace
