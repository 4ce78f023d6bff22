' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no package registry
' serves. Each control is the plain Windows Forms control it stands for, with only the members the
' program's designers and code set or read; the palettes are reduced to colours.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        [Global]
        Inherit
        ProfessionalSystem
        ProfessionalOffice2003
        Office2010Blue
    End Enum

    Public Enum ButtonStyle
        Standalone
        Alternate
        LowProfile
        ListItem
        InputControl
        CalendarDay
    End Enum

    Public Enum InputControlStyle
        Standalone
    End Enum

    Public Enum HeaderStyle
        Calendar
    End Enum

    Public Enum PaletteBackStyle
        PanelClient
        PanelAlternate
        PanelCustom1
        PanelSeparator
        ControlClient
    End Enum

    Public Enum PaletteBorderStyle
        ControlClient
        ControlGroupBox
    End Enum

    Friend Module Palette
        ''' <summary>The back colour a palette gives; the Office 2003 one stands out from the rest.</summary>
        Public Function BackColorOf(mode As PaletteMode) As Color
            ' In this stub a palette picks only the back colour, and Office 2003 gives plain
            ' orange; Krypton's palettes set whole themes of colours, borders and fonts.
            Return If(mode = PaletteMode.ProfessionalOffice2003, Color.Orange, SystemColors.Control)
        End Function
    End Module

    Public Class ImageStates
        Public Property ImageCheckedNormal As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image
    End Class

    ''' <summary>The content of a button or header: its text lines and image, shown on the owner.</summary>
    Public Class ContentValues
        Private ReadOnly _owner As Control
        Private _extraText As String
        Public ReadOnly Property ImageStates As New ImageStates

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(value As String)
                _extraText = value
                ' The extra text is joined into the owner's Text, so Text then returns both and
                ' each set appends again; Krypton draws ExtraText beside the text and leaves Text
                ' alone.
                If Not String.IsNullOrEmpty(value) Then _owner.Text = _owner.Text & " " & value
            End Set
        End Property

        ''' <summary>
        ''' Stored but never drawn in this stub; a Krypton header shows its description at the far
        ''' end.
        ''' </summary>
        Public Property Description As String

        Public Property Image As Image
            Get
                Dim button = TryCast(_owner, ButtonBase)
                If button IsNot Nothing Then Return button.Image
                Return TryCast(_owner, Label)?.Image
            End Get
            Set(value As Image)
                If TypeOf _owner Is ButtonBase Then DirectCast(_owner, ButtonBase).Image = value
                If TypeOf _owner Is Label Then DirectCast(_owner, Label).Image = value
            End Set
        End Property
    End Class

    Public Class ShortTextValues
        Public Property Font As Font
    End Class

    Public Class ContentOverride
        Public ReadOnly Property ShortText As New ShortTextValues
    End Class

    Public Class StateOverride
        Public ReadOnly Property Content As New ContentOverride
    End Class

    Public Class KryptonButton
        Inherits Button
        Public ReadOnly Property Values As ContentValues
        Public Property ButtonStyle As ButtonStyle
        Public Property PaletteMode As PaletteMode
        ''' <summary>
        ''' The short-text font override is kept but never applied here, unlike Krypton, which draws
        ''' the text in that font.
        ''' </summary>
        Public ReadOnly Property OverrideDefault As New StateOverride

        Public Sub New()
            Values = New ContentValues(Me)
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize
        Public Property PanelBackStyle As PaletteBackStyle

        Public Property PaletteMode As PaletteMode
            Get
                Return _paletteMode
            End Get
            Set(value As PaletteMode)
                _paletteMode = value
                BackColor = BackColorOf(value)
            End Set
        End Property
        Private _paletteMode As PaletteMode

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonGroup
        Inherits KryptonPanel
        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property GroupBorderStyle As PaletteBorderStyle

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            Controls.Add(Panel)
        End Sub
    End Class

    ''' <summary>A header strip: its heading and image on the palette's colour.</summary>
    Public Class KryptonHeader
        Inherits Label
        Public ReadOnly Property Values As ContentValues
        Private _paletteMode As PaletteMode

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = False
            Font = New Font(SystemFonts.DefaultFont.FontFamily, 11, FontStyle.Bold)
            TextAlign = ContentAlignment.MiddleLeft
            ImageAlign = ContentAlignment.MiddleLeft
            PaletteMode = PaletteMode.Global
        End Sub

        Public Property PaletteMode As PaletteMode
            Get
                Return _paletteMode
            End Get
            Set(value As PaletteMode)
                _paletteMode = value
                BackColor = BackColorOf(value)
            End Set
        End Property
    End Class

    Public Class KryptonBorderEdge
        Inherits Control
        Public Shadows Property BorderStyle As PaletteBorderStyle
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
        Public Property PaletteMode As PaletteMode
        Public Property InputControlStyle As InputControlStyle
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Public Property PaletteMode As PaletteMode
        Public Property InputControlStyle As InputControlStyle
        Public Property DropButtonStyle As ButtonStyle
        Public Property DropBackStyle As PaletteBackStyle
        Public Property ItemStyle As ButtonStyle
    End Class

    Public Class KryptonDateTimePicker
        Inherits DateTimePicker
        Public Property PaletteMode As PaletteMode
        Public Property InputControlStyle As InputControlStyle
        Public Property DropButtonStyle As ButtonStyle
        Public Property UpDownButtonStyle As ButtonStyle
        Public Property CalendarDayStyle As ButtonStyle
        Public Property CalendarDayOfWeekStyle As ButtonStyle
        Public Property CalendarHeaderStyle As HeaderStyle
        Public Property CalendarTodayDate As Date

        Public Property ValueNullable As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                ' Nothing or DBNull is ignored here, keeping the old date, and the getter never
                ' returns Nothing; Krypton's ValueNullable accepts null and shows the picker
                ' empty.
                If TypeOf value Is Date Then Me.Value = value
            End Set
        End Property
    End Class

End Namespace
