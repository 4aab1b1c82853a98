''' <summary>
''' Pairs a text with an integer value so both can be held as one list item. ToString returns the
''' integer value, not the text, so a list showing these items displays the number.
''' </summary>
Public Class ListItem

    Private m_Text As String
    Private m_Value As Integer
    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
        End Set
    End Property
    Public Property Value() As Integer
        Get
            Return m_Value
        End Get
        Set(ByVal value As Integer)
            m_Value = value
        End Set
    End Property
    Public Overrides Function ToString() As String
        Return m_Value
    End Function
    Public Sub New(ByVal Text As String, ByVal Value As Integer)
        m_Text = Text
        m_Value = Value
    End Sub

End Class
