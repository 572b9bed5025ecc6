''' <summary>
''' Holds one tblLicenses row for display: LicPurchList sets LicenseName to the registered
''' application's description found through RegisteredAppNo, not to the table's LicenseName column,
''' keeps the licence count as an Integer and keeps the other values, the purchase date included, as
''' text.
''' </summary>
Friend Class LicPurch

    Private m_LicenseName As String
    Private m_Supplier As String
    Private m_NoOfLicenses As Integer
    Private m_PurchDate As String
    ''' <summary>
    ''' The same number LicPurchList uses as the lookup key for LicenseName, kept as text.
    ''' </summary>
    Private m_RegAppNo As String
    Private m_Comments As String


    Public Property LicenseName() As String
        Get
            Return m_LicenseName
        End Get
        Set(ByVal value As String)
            m_LicenseName = value
        End Set
    End Property
    Public Property Supplier() As String
        Get
            Return m_Supplier
        End Get
        Set(ByVal value As String)
            m_Supplier = value
        End Set
    End Property
    Public Property NoOfLicenses() As Integer
        Get
            Return m_NoOfLicenses
        End Get
        Set(ByVal value As Integer)
            m_NoOfLicenses = value
        End Set
    End Property
    Public Property PurchDate() As String
        Get
            Return m_PurchDate
        End Get
        Set(ByVal value As String)
            m_PurchDate = value
        End Set
    End Property
    Public Property RegAppNo() As String
        Get
            Return m_RegAppNo
        End Get
        Set(ByVal value As String)
            m_RegAppNo = value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return m_Comments
        End Get
        Set(ByVal value As String)
            m_Comments = value
        End Set
    End Property


    ''' <summary>
    ''' Stores the values unchanged. LicPurchList passes NoOfLicenses as text, so a non-numeric
    ''' count fails the Integer conversion at this call and stops that list's read loop.
    ''' </summary>
    Public Sub New(ByVal LicenseName As String, _
                    ByVal Supplier As String, _
                    ByVal NoOfLicenses As Integer, _
                    ByVal PurchDate As String, _
                    ByVal RegAppNo As String, _
                    ByVal comments As String)


        m_LicenseName = LicenseName
        m_Supplier = Supplier
        m_NoOfLicenses = NoOfLicenses
        m_PurchDate = PurchDate
        m_RegAppNo = RegAppNo
        m_Comments = comments

    End Sub


End Class
