' Stand-in for the Krypton Toolkit's panel, label, text box, check box, radio button and buttons,
' written for ScreenDoc from its callers: each is the Windows Forms control that does the work.
Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class KryptonLabel
    Inherits Label

    Private m_LabelStyle As LabelStyle

    Public ReadOnly Property Values As New ContentValues(Me)

    ''' <summary>
    ''' BoldPanel, the one style that ScreenDoc names, shows the text in bold.
    ''' </summary>
    Public Property LabelStyle As LabelStyle
        Get
            Return m_LabelStyle
        End Get
        Set(ByVal value As LabelStyle)
            m_LabelStyle = value
            Font = New Font(Font, FontStyle.Bold)
        End Set
    End Property
End Class

Public Class KryptonTextBox
    Inherits TextBox
End Class

Public Class KryptonCheckBox
    Inherits CheckBox

    Public ReadOnly Property Values As New ContentValues(Me)
End Class

Public Class KryptonRadioButton
    Inherits RadioButton

    Public ReadOnly Property Values As New ContentValues(Me)
End Class

Public Class KryptonButton
    Inherits Button

    Public ReadOnly Property Values As New ContentValues(Me)
End Class

Public Class KryptonDropButton
    Inherits Button

    Public ReadOnly Property Values As New ContentValues(Me)
    Public Property DropDownOrientation As VisualOrientation
    Public Property KryptonContextMenu As KryptonContextMenu
End Class

''' <summary>
''' A control's Values: Text and Image are what the control shows.
''' </summary>
Public Class ContentValues
    Private ReadOnly m_Owner As Object

    Friend Sub New(ByVal owner As Control)
        m_Owner = owner
    End Sub

    Public Property ExtraText As String
    Public ReadOnly Property ImageStates As New ImageStates

    Public Property Text As String
        Get
            Return m_Owner.Text
        End Get
        Set(ByVal value As String)
            m_Owner.Text = value
        End Set
    End Property

    Public Property Image As Image
        Get
            Return m_Owner.Image
        End Get
        Set(ByVal value As Image)
            m_Owner.Image = value
        End Set
    End Property
End Class

Public Class ImageStates
    Public Property ImageCheckedNormal As Image
    Public Property ImageCheckedPressed As Image
    Public Property ImageCheckedTracking As Image
End Class
