Namespace evveBex
    ''' <summary>
    ''' The invoice status that ReconInvoiceType.InvoiceStatus carries. Only the default member is
    ''' declared, since no code reads or sets another.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="EArchiveInvoiceStatusForRecon", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Helpers")>  _
    Public Enum EArchiveInvoiceStatusForRecon As Integer
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RAW = 0
    End Enum
End Namespace
