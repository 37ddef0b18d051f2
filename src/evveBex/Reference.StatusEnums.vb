' Three integer enums the data contract serializer maps to the contract name and XML namespace set
' in each DataContract attribute. Every member carries EnumMember, so each value is a named member
' of its contract. Values are given explicitly rather than by position, so reordering members
' leaves their numbers unchanged.
Namespace evveBex
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Helpers", Name:="AppRespStatus")> _
	Public Enum AppRespStatus As Integer

		''' <summary>
		''' EnumMember without a Value writes the member name on the wire, so renaming a member
		''' changes the serialized text even though its number stays the same.
		''' </summary>
		<System.Runtime.Serialization.EnumMemberAttribute()> _
		TEMP = -99

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		SAVEDATAERROR = -12

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		PUSHQUEUEERROR = -11

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		SUSPEND = -5

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		DELETED = -4

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		FAIL = -1

		''' <summary>
		''' Zero is a member here, so an unset AppRespStatus field holds RAW.
		''' </summary>
		<System.Runtime.Serialization.EnumMemberAttribute()> _
		RAW = 0

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		PROCESSSED = 1

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		SIGNED = 2

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		ENVELOPED = 3

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		EXTRACTED = 4

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		UNRECEIVED = 5

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		RECEIVED = 6

		''' <summary>
		''' The numbering jumps from 6 to 21, so inserting a member between them needs its own
		''' explicit value.
		''' </summary>
		<System.Runtime.Serialization.EnumMemberAttribute()> _
		ENVELOPING = 21
	End Enum

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaCoreLib.Common", Name:="EArchi" & _
		"veDocumentTypes")> _
	Public Enum EArchiveDocumentTypes As Integer

		''' <summary>
		''' Numbering starts at 1, so an unset field of this type holds 0, which names no member.
		''' </summary>
		<System.Runtime.Serialization.EnumMemberAttribute()> _
		INVOICE = 1

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		REPORT = 2
	End Enum

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
	<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService", Name:="DocumentData" & _
		"Type")> _
	Public Enum DocumentDataType As Integer

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		UBL = 1

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		PDF = 2

		<System.Runtime.Serialization.EnumMemberAttribute()> _
		HTML = 3
	End Enum
End Namespace
