' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no package registry serves:
' only the types and members that this program's forms use, built on plain Windows Forms controls. The
' palette is a renderer: palette modes and styles are kept as they are given, and nothing else is drawn
' for them. A Values.Text is the control's own Text.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteModeManager
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
    End Enum

    Public Enum PaletteMode
        Office2007Blue
    End Enum

    Public Enum PaletteBackStyle
        ButtonStandalone
        ControlClient
        GridBackgroundSheet
        PanelCustom2
    End Enum

    Public Enum LabelStyle
        NormalPanel
        BoldPanel
    End Enum

    Public Enum HeaderStyle
        Primary
    End Enum

    Public Class KryptonManager
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
    End Class

    Public Class KryptonForm
        Inherits Form

        Private Const WM_CLOSE As Integer = &H10

        ''' <summary>
        ''' Windows closes a disabled form that is asked to close (Dialog1 closes itself while it
        ''' applies a profile, disabled); Mono ignores the request, so the form is enabled for it.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = WM_CLOSE AndAlso Not Enabled Then Enabled = True
            MyBase.WndProc(m)
        End Sub
    End Class

    Public Class KryptonMessageBox
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    ''' <summary>
    ''' Text, extra text and image of a label, link label, check box or button. Text and Image are the
    ''' owner's own; the image sits left of the text.
    ''' </summary>
    Public Class LabelValues
        Private ReadOnly owner As Control

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property

        Public Property ExtraText As String

        Public Property Image As Image
            Get
                If TypeOf owner Is Label Then Return DirectCast(owner, Label).Image
                Return DirectCast(owner, ButtonBase).Image
            End Get
            Set(ByVal value As Image)
                If TypeOf owner Is Label Then
                    ShowImage(DirectCast(owner, Label), value)
                Else
                    DirectCast(owner, ButtonBase).Image = value
                End If
            End Set
        End Property

        Friend Shared Sub ShowImage(ByVal label As Label, ByVal value As Image)
            label.Image = value
            label.ImageAlign = ContentAlignment.MiddleLeft
            label.Padding = New Padding(If(value Is Nothing, 0, value.Width + 2), 0, 0, 0)
        End Sub
    End Class

    Public Class ButtonValues
        Inherits LabelValues

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property ImageStates As New ButtonImageStates
    End Class

    Public Class ButtonImageStates
        Public Property ImageCheckedNormal As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            Values = New LabelValues(Me)
            TextAlign = ContentAlignment.MiddleLeft
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As LabelValues
        Public Property LabelStyle As LabelStyle
    End Class

    ''' <summary>
    ''' A click raises Click and then LinkClicked; a disabled link does neither.
    ''' </summary>
    Public Class KryptonLinkLabel
        Inherits KryptonLabel

        Public Event LinkClicked As EventHandler

        Public Sub New()
            ForeColor = Color.Blue
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Not Enabled Then Return
            MyBase.OnClick(e)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ButtonValues(Me)
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public ReadOnly Property Values As ButtonValues
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public Sub New()
            Values = New LabelValues(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As LabelValues
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property PanelBackStyle As PaletteBackStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A primary heading on top, a secondary heading at the bottom, and the Panel that holds the
    ''' group's controls between them. The Panel is fitted as soon as the group is resized, so the
    ''' designer's anchored controls keep their places.
    ''' </summary>
    Public Class KryptonHeaderGroup
        Inherits KryptonPanel

        Private ReadOnly primaryHeader As New Label With {.Dock = DockStyle.Top, .Height = 26, .UseMnemonic = False, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = SystemColors.ActiveCaption}
        Private ReadOnly secondaryHeader As New Label With {.Dock = DockStyle.Bottom, .Height = 22, .UseMnemonic = False, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = SystemColors.InactiveCaption}

        Private Sub FitPanel()
            Dim bottom As Integer = If(HeaderVisibleSecondary, secondaryHeader.Height, 0)
            Panel.SetBounds(0, primaryHeader.Height, Width, Math.Max(0, Height - primaryHeader.Height - bottom))
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitPanel()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            FitPanel()
        End Sub

        Public Sub New()
            primaryHeader.Font = New Font(primaryHeader.Font, FontStyle.Bold)
            Controls.Add(Panel)
            Controls.Add(primaryHeader)
            Controls.Add(secondaryHeader)
            ValuesPrimary = New HeaderValues(primaryHeader)
            ValuesSecondary = New HeaderValues(secondaryHeader)
        End Sub

        Public ReadOnly Property Panel As New KryptonPanel
        Public ReadOnly Property ValuesPrimary As HeaderValues
        Public ReadOnly Property ValuesSecondary As HeaderValues
        Public Property HeaderStylePrimary As HeaderStyle

        Private secondaryVisible As Boolean = True

        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return secondaryVisible
            End Get
            Set(ByVal value As Boolean)
                secondaryVisible = value
                secondaryHeader.Visible = value
                FitPanel()
            End Set
        End Property
    End Class

    Public Class HeaderValues
        Private ReadOnly header As Label

        Public Sub New(ByVal header As Label)
            Me.header = header
        End Sub

        Public Property Heading As String
            Get
                Return header.Text
            End Get
            Set(ByVal value As String)
                header.Text = value
            End Set
        End Property

        Public Property Description As String

        Public Property Image As Image
            Get
                Return header.Image
            End Get
            Set(ByVal value As Image)
                LabelValues.ShowImage(header, value)
            End Set
        End Property
    End Class

    Public Class KryptonRichTextBox
        Inherits RichTextBox
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonBorderEdge
        Inherits Control

        Public Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class

    Public Class KryptonListBox
        Inherits ListBox

        Public Property PaletteMode As PaletteMode
    End Class

    ''' <summary>
    ''' A list entry shown as its short text followed by its long text.
    ''' </summary>
    Public Class KryptonListItem
        Public Property ShortText As String
        Public Property LongText As String

        Public Overrides Function ToString() As String
            Return ShortText & " - " & LongText
        End Function
    End Class

End Namespace
