''' <summary>
''' Holds one refused request as read by DenialList. Values are stored as given, with no checks.
''' </summary>
Friend Class Denial


    Private DenialTime_Renamed As String
    Private UserName_Renamed As String
    Private Description_Renamed As String

    Private AppNo_Renamed As Integer
    Public Property DenialTime() As String
        Get
            Return DenialTime_Renamed
        End Get
        Set(ByVal value As String)
            DenialTime_Renamed = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return UserName_Renamed
        End Get
        Set(ByVal value As String)
            UserName_Renamed = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Description_Renamed
        End Get
        Set(ByVal value As String)
            Description_Renamed = value
        End Set
    End Property

    Public Property AppNo() As Int32
        Get
            Return AppNo_Renamed
        End Get
        Set(ByVal value As Int32)
            AppNo_Renamed = value
        End Set
    End Property
    ''' <summary>
    ''' AppNo is Int32 while DenialList passes text, so the conversion happens at this call and
    ''' throws on non-numeric text.
    ''' </summary>
    Public Sub New(ByVal DenialTime As String, ByVal Username As String, _
                   ByVal Description As String, ByVal AppNo As Int32)


        DenialTime_Renamed = DenialTime
        UserName_Renamed = Username
        Description_Renamed = Description
        AppNo_Renamed = AppNo
    End Sub


End Class
