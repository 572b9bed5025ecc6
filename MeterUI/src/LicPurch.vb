''' <summary>
''' Holds one purchase record from LicPurchList. Values are stored as given, with no checks.
''' </summary>
Friend Class LicPurch

    Private LicenseName_Renamed As String
    Private Supplier_Renamed As String
    Private NoOfLicenses_Renamed As Integer
    ''' <summary>
    ''' Stored as text, not a Date, so sorting or comparing works on the characters.
    ''' </summary>
    Private PurchDate_Renamed As String
    Private RegAppNo_Renamed As String
    Private Comments_Renamed As String


    Public Property LicenseName() As String
        Get
            Return LicenseName_Renamed
        End Get
        Set(ByVal value As String)
            LicenseName_Renamed = value
        End Set
    End Property
    Public Property Supplier() As String
        Get
            Return Supplier_Renamed
        End Get
        Set(ByVal value As String)
            Supplier_Renamed = value
        End Set
    End Property
    Public Property NoOfLicenses() As Integer
        Get
            Return NoOfLicenses_Renamed
        End Get
        Set(ByVal value As Integer)
            NoOfLicenses_Renamed = value
        End Set
    End Property
    Public Property PurchDate() As String
        Get
            Return PurchDate_Renamed
        End Get
        Set(ByVal value As String)
            PurchDate_Renamed = value
        End Set
    End Property
    ''' <summary>
    ''' Text here, while Denial.AppNo is Int32, so matching the two needs a conversion.
    ''' </summary>
    Public Property RegAppNo() As String
        Get
            Return RegAppNo_Renamed
        End Get
        Set(ByVal value As String)
            RegAppNo_Renamed = value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return Comments_Renamed
        End Get
        Set(ByVal value As String)
            Comments_Renamed = value
        End Set
    End Property


    ''' <summary>
    ''' NoOfLicenses is Integer, so text from LicPurchList is converted at this call. For example,
    ''' "25" becomes 25, and non-numeric text throws.
    ''' </summary>
    Public Sub New(ByVal LicenseName As String, _
                    ByVal Supplier As String, _
                    ByVal NoOfLicenses As Integer, _
                    ByVal PurchDate As String, _
                    ByVal RegAppNo As String, _
                    ByVal comments As String)


        LicenseName_Renamed = LicenseName
        Supplier_Renamed = Supplier
        NoOfLicenses_Renamed = NoOfLicenses
        PurchDate_Renamed = PurchDate
        RegAppNo_Renamed = RegAppNo
        Comments_Renamed = comments

    End Sub


End Class
