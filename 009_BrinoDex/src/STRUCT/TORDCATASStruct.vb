Namespace STRUCT
Partial Public Structure TORDCATASStruct
#Region "Constructor -------------------------------------------------------------------"
#End Region

#Region "Public Methods ---------------------------------------------------------------"
#End Region

#Region "Private Methods --------------------------------------------------------------"
#End Region

End Structure
End Namespace
