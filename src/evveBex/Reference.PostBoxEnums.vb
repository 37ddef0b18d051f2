' Declares enumerations that travel in service messages about invoice states, post box dates, send
' or receive direction and user lists. Each one is marked as a data contract so the serializer can
' map it to the matching type on the other side. Data contract serialization writes enum members
' by name, so member names and contract names must stay exactly as they are.
Namespace evveBex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="InvoiceStatus", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Helpers")>  _
    Public Enum InvoiceStatus As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TEMP = -99
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SAVING = -15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SAVEDATAERROR = -12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PUSHQUEUEERROR = -11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SUSPEND = -5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DELETED = -4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FAIL = -1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RAW = 0
        
        ''' <summary>
        ''' The member name, not the value 1, is what appears in a serialized message, so spelling
        ''' it any other way would stop it matching the other side.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PROCESSSED = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SIGNED = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ENVELOPED = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EXTRACTED = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UNRECEIVED = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RECEIVED = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ENVELOPING = 21
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="PostBoxDateType", [Namespace]:="http://schemas.datacontract.org/2004/07/eLogo.eFatura.Common.Enums")>  _
    Public Enum PostBoxDateType As Byte
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        byCREATED = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        byENVELOPEDATE = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        byCURRENTDATE = 2
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="SendRecvType", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib")>  _
    Public Enum SendRecvType As Byte
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SEND = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RECV = 2
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="UserListType", [Namespace]:="http://schemas.datacontract.org/2004/07/eLogo.eFatura.Common.Enums")>  _
    Public Enum UserListType As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        GBLIST = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PKLIST = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LIST4760 = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LIST5015 = 4
    End Enum
End Namespace
