''' <summary>
''' Pairs display text with an arbitrary value for list controls, so code can read Value from the
''' selected item.
''' </summary>
Public Class ComboboxItem
    Private m_Text As String
    Private m_Value As Object

    Public Sub New(ByVal itemText As String, ByVal itemValue As Object)
        Text = itemText
        Value = itemValue
    End Sub

    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return m_Value
        End Get
        Set(ByVal value As Object)
            m_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Returning Text makes a combo box display it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Text
    End Function

End Class
