' Fills the inherited error catalogue when an instance is built. For each of five string keys it
' pairs an error text with a help text, both read from the project resources, and registers the
' pair through AddErrorInfo. There are no other members, so every entry is in place once New
' returns.
Imports WellaVan.TYPES
Imports WellaVan.ERRORHANDLING

Namespace TPRPErrorHandling
    Public Class ErrorDescription
        Inherits GLBErrorDescriptionType

#Region "[Constants]"

#End Region

#Region "[Constructor(s)]"
        ''' <summary>
        ''' Each entry follows the same three steps: create a GLBErrorInfoType, set both texts, then
        ''' register it under a key from one of the two Common classes.
        ''' </summary>
        Public Sub New()
            Dim pGLBErrorDescriptionType As GLBErrorInfoType

            ' A new object is made before each entry, so no fields are set on an object that has
            ' already been handed to AddErrorInfo.
            pGLBErrorDescriptionType = New GLBErrorInfoType
            With pGLBErrorDescriptionType
                .ErrorDescription = My.Resources.Resources.Thrift_endpoint_is_down_unable
                .Help = My.Resources.Resources.Restart_the_thrift_endpoint
            End With
            AddErrorInfo(Common.ThriftEndpointDown, pGLBErrorDescriptionType)

            pGLBErrorDescriptionType = New GLBErrorInfoType
            With pGLBErrorDescriptionType
                .ErrorDescription = My.Resources.Resources.There_is_no_thrift_endpoint_av
                .Help = My.Resources.Resources.Get_your_company_added_to_the_
            End With
            AddErrorInfo(Common.ThriftEndpointNotAvailable, pGLBErrorDescriptionType)


            pGLBErrorDescriptionType = New GLBErrorInfoType
            With pGLBErrorDescriptionType
                .ErrorDescription = My.Resources.Resources.Thrift_is_currently_not_suppor
                .Help = My.Resources.Resources.Extend_the_thrift_service_to_h
            End With
            AddErrorInfo(Common.ThriftDomainNotsupported, pGLBErrorDescriptionType)


            pGLBErrorDescriptionType = New GLBErrorInfoType
            With pGLBErrorDescriptionType
                .ErrorDescription = My.Resources.Resources.Not_supported_for_the_requeste
                .Help = My.Resources.Resources.Extend_the_service_to_handle_t
            End With
            AddErrorInfo(Common.DomainNotsupported, pGLBErrorDescriptionType)


            pGLBErrorDescriptionType = New GLBErrorInfoType
            With pGLBErrorDescriptionType
                .ErrorDescription = My.Resources.Resources.Table_0_does_not_exist_on_loca
                .Help = My.Resources.Resources.Make_sure_table_0_exists_on_lo
            End With
            ' The key comes from the nested BPropertyInfoSL.Common, not TPRPErrorHandling.Common,
            ' so it has to be qualified.
            AddErrorInfo(BPropertyInfoSL.Common.TableDoesNotExist, pGLBErrorDescriptionType)
        End Sub
#End Region

#Region "[Destructor(s)]"

#End Region

#Region "[Method(s)]"

#End Region

    End Class

End Namespace
