''' <summary>
''' The typed DataSet the forms bind to. Its tables are the company list (DtFirmaLst), the
''' exclusions (DtHariciler), the accounts list (DT_HCARI) and the taxpayer list that the refresh
''' reads from the licence service (dtGIBEFAT). Binding sources find a table by its TableName.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Public Class dsEB
    Inherits DataSet

    Public Sub New()
        DataSetName = "dsEB"
        Tables.Add(New dtFirmaLstDataTable)
        Tables.Add(New dtHariclerDataTable)
        Tables.Add(New dtHCariDataTable)
        Tables.Add(New dtGIBEFATDataTable)
    End Sub

    ''' <summary>
    ''' Adds one column of the given type for each name.
    ''' </summary>
    Private Shared Sub KolonEkle(ByVal tablo As DataTable, ByVal tip As Type, ByVal ParamArray adlar() As String)
        For Each ad As String In adlar
            tablo.Columns.Add(ad, tip)
        Next
    End Sub

    Public Class dtFirmaLstDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "DtFirmaLst"
            KolonEkle(Me, GetType(Boolean), "SEC")
            KolonEkle(Me, GetType(Integer), "NR")
            KolonEkle(Me, GetType(String), "NAME")
            KolonEkle(Me, GetType(Boolean), "ACCEPTEINV", "USEEARCHIVE", "USEEDESPATCH")
            KolonEkle(Me, GetType(String), "DBNAME", "CHTRIGER", "DRAPOR")
            ' 1 marks a company whose list is refreshed; the saved company list holds these rows.
            KolonEkle(Me, GetType(Integer), "EN_AZ")
        End Sub

        Protected Overrides Function GetRowType() As Type
            Return GetType(dtFirmaLstRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtFirmaLstRow(builder)
        End Function
    End Class

    Public Class dtFirmaLstRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property NR As Integer
            Get
                Return CInt(Me("NR"))
            End Get
        End Property

        Public ReadOnly Property DBNAME As String
            Get
                Return CStr(Me("DBNAME"))
            End Get
        End Property
    End Class

    Public Class dtHariclerDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "DtHariciler"
            KolonEkle(Me, GetType(String), "VKNTCKNO")
        End Sub
    End Class

    Public Class dtHCariDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "DT_HCARI"
            KolonEkle(Me, GetType(String), "HK", "KOD", "UNVAN", "SAHIS", "VKN", "TCKNO", "ADI", "SOYADI", "ULKE_KOD", "ULKE", "DURUM")
        End Sub
    End Class

    Public Class dtGIBEFATDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "dtGIBEFAT"
            KolonEkle(Me, GetType(String), "VKN_TCKN", "pk_alias", "pk_identifier", "title", "gb_alias", "gb_box", "alias_creation_date", "first_creation_time", "document_date", "document_type")
        End Sub
    End Class
End Class
