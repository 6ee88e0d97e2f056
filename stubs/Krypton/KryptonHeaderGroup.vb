' Stand-in for the Krypton Toolkit's header group and its header buttons, written for ScreenDoc from
' its callers: a header on one side with a heading and buttons, and a panel that fills the rest.
Public Class KryptonHeaderGroup
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly m_Header As New FlowLayoutPanel
    Private ReadOnly m_ToolTip As New ToolTip With {.ShowAlways = True}
    Private m_HeaderPositionPrimary As VisualOrientation

    Public Sub New()
        ValuesPrimary = New HeaderValues(m_Header)
        ValuesSecondary = New HeaderValues(m_Header)
        Panel.Dock = DockStyle.Fill
        m_Header.BackColor = SystemColors.ActiveCaption
        m_Header.Size = New Size(25, 25)
        m_Header.WrapContents = False
        ' The header docks first, so it is added after the panel that fills what is left.
        Controls.Add(Panel)
        Controls.Add(m_Header)
        HeaderPositionPrimary = VisualOrientation.Top
        AddHandler m_Header.Paint, AddressOf PaintHeading
    End Sub

    Public ReadOnly Property Panel As New KryptonPanel
    Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecHeaderGroup)
    Public ReadOnly Property ValuesPrimary As HeaderValues
    Public ReadOnly Property ValuesSecondary As HeaderValues
    Public Property AllowButtonSpecToolTips As Boolean
    Public Property AutoCollapseArrow As Boolean
    Public Property HeaderStylePrimary As HeaderStyle
    ' No second header is drawn, so this only holds the value.
    Public Property HeaderVisibleSecondary As Boolean

    Public Property HeaderPositionPrimary As VisualOrientation
        Get
            Return m_HeaderPositionPrimary
        End Get
        Set(ByVal value As VisualOrientation)
            m_HeaderPositionPrimary = value
            If value = VisualOrientation.Left Then
                m_Header.Dock = DockStyle.Left
                m_Header.FlowDirection = FlowDirection.TopDown
            Else
                m_Header.Dock = DockStyle.Top
                m_Header.FlowDirection = FlowDirection.RightToLeft
            End If
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    ''' <summary>
    ''' Puts a button in the header for each ButtonSpec, from the header's start, the last one first.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
        For i As Integer = ButtonSpecs.Count - 1 To 0 Step -1
            Dim spec As ButtonSpecHeaderGroup = ButtonSpecs(i)
            spec.Size = New Size(25, 22)
            spec.Margin = Padding.Empty
            m_Header.Controls.Add(spec)
            If AllowButtonSpecToolTips Then m_ToolTip.SetToolTip(spec, spec.ToolTipTitle & vbCrLf & spec.ToolTipBody)
        Next
    End Sub

    ''' <summary>
    ''' Draws the image and heading; a left header reads from bottom to top.
    ''' </summary>
    Private Sub PaintHeading(ByVal sender As Object, ByVal e As PaintEventArgs)
        If m_HeaderPositionPrimary = VisualOrientation.Left Then
            e.Graphics.TranslateTransform(0, m_Header.Height)
            e.Graphics.RotateTransform(-90)
        End If
        Dim x As Integer = 4
        If ValuesPrimary.Image IsNot Nothing Then
            e.Graphics.DrawImage(ValuesPrimary.Image, 4, 4, 16, 16)
            x = 24
        End If
        e.Graphics.DrawString(ValuesPrimary.Heading, Font, SystemBrushes.ActiveCaptionText, x, 5)
    End Sub
End Class

''' <summary>
''' The heading, description and image of a header; a new heading is drawn at once.
''' </summary>
Public Class HeaderValues
    Private ReadOnly m_Header As Control
    Private m_Heading As String = ""

    Friend Sub New(ByVal header As Control)
        m_Header = header
    End Sub

    Public Property Description As String
    Public Property Image As Image

    Public Property Heading As String
        Get
            Return m_Heading
        End Get
        Set(ByVal value As String)
            m_Heading = value
            m_Header.Invalidate()
        End Set
    End Property
End Class

''' <summary>
''' A header button: it shows its Image, or a plain glyph for its Type where it has none, and
''' raises Click when clicked.
''' </summary>
Public Class ButtonSpecHeaderGroup
    Inherits Button

    Private m_Type As PaletteButtonSpecStyle

    Public Property ExtraText As String
    Public Property Orientation As PaletteButtonOrientation
    Public Property ToolTipBody As String
    Public Property ToolTipTitle As String
    Public Property UniqueName As String

    Public Property Type As PaletteButtonSpecStyle
        Get
            Return m_Type
        End Get
        Set(ByVal value As PaletteButtonSpecStyle)
            m_Type = value
            If Image Is Nothing Then Text = If(value = PaletteButtonSpecStyle.ArrowDown, "v", "_")
        End Set
    End Property
End Class
