''' <summary>
''' Holds one denial row as DenialList builds it: the time and user name as text, a Description that
''' DenialList fills with the registered application's name rather than reading it from tblDenial,
''' and the application number as an Int32.
''' </summary>
Friend Class Denial


    Private m_DenialTime As String
    Private m_UserName As String
    Private m_Description As String

    Private m_AppNo As Integer
    Public Property DenialTime() As String
        Get
            Return m_DenialTime
        End Get
        Set(ByVal value As String)
            m_DenialTime = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
        End Set
    End Property

    Public Property AppNo() As Int32
        Get
            Return m_AppNo
        End Get
        Set(ByVal value As Int32)
            m_AppNo = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the four values into the fields without checks. DenialList passes AppNo as text, so a
    ''' value such as "abc" fails the conversion to Int32 at this call and ends that list's read
    ''' loop.
    ''' </summary>
    Public Sub New(ByVal DenialTime As String, ByVal Username As String, _
                   ByVal Description As String, ByVal AppNo As Int32)


        m_DenialTime = DenialTime
        m_UserName = Username
        m_Description = Description
        m_AppNo = AppNo
    End Sub


End Class
