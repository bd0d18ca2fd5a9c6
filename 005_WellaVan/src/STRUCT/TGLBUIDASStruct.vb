' Serializable value type that holds one UID record: a source pointer and an owner pointer
' (domain, table, code, id), plus state code, remark and the embedded middleware return details.
Namespace STRUCT
	<Serializable()> _
	Public Structure TGLBUIDASStruct

		''' <summary>
		''' Detailinformation Returncode, ...
		''' </summary>
		Public TGLBReturn As TGLBReturnStruct
		Public Property fldSourceDomainUid As String
		Public Property fldSourcePointerTable As String
		Public Property fldSourcePointerCd As String
		Public Property fldSourcePointerId As Long
		''' <summary>
		''' Owner fields mirror the source fields above, one for one and in the same order.
		''' </summary>
		Public Property fldOwnerDomainUid As String
		Public Property fldOwnerPointerTable As String
		Public Property fldOwnerPointerCd As String
		Public Property fldOwnerPointerId As Long
		Public Property fldUID As String
		Public Property fldStateCd As Short
		Public Property fldRemark As String
		Public Property fldParamNumber As Integer
		Public Property fldDummy200 As String 'IF2-ZUSATZZSEILE

	End Structure
End Namespace
