Option Explicit On
Option Strict On

Imports WellaVan.STRUCT

Namespace STRUCT

#Region "TPRPPRPIT00StructColl"
    ''' <summary>
    ''' Mapping Struct PRP.VW_PRPIT00_PropertyItem
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPIT00StructColl

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPIT00StructColl() As NorvaTo.STRUCT.TPRPPRPIT00Struct

#End Region

    End Structure
#End Region

#Region "TPRPPRPLNStructColl"
    ''' <summary>
    ''' Mapping Struct PRP.VW_PRPLN_PropertyLN
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPLNStructColl

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPLNStructColl() As NorvaTo.STRUCT.TPRPPRPLNStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPPRCollStruct"
    ''' <summary>
    ''' Structure Table PRP.PRPPR_PropertyPR
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPPRCollStruct

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPPRStructColl() As NorvaTo.STRUCT.TPRPPRPPRStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPPRCollStruct_V1"
    ''' <summary>
    ''' Structure Table PRP.PRPPR_PropertyPR
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPPRCollStruct_V1

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPPRStructColl() As NorvaTo.STRUCT.TPRPPRPPRStruct_V1

#End Region

    End Structure
#End Region

#Region "TPRPPRPASStructColl"
    ''' <summary>
    ''' Structure Table PRP.PRPAT_PropertyAT
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPASStructColl

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPASStructColl() As NorvaTo.STRUCT.TPRPPRPASStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPVAStructColl"
    ''' <summary>
    ''' Mapping Struct PRP.PRPWA_PropertyWK
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPVAStructColl

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPVAStructColl() As NorvaTo.STRUCT.TPRPPRPVAStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPIHStructColl"
    ''' <summary>
    ''' Structure Table PRP.PRPIH_PropertyIH
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPIHStructColl

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPIHStructColl() As NorvaTo.STRUCT.TPRPPRPIHStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPVOCollStruct"
    ''' <summary>
    ''' Structure Table PRP.VO_PropertyValueOption
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPVOCollStruct

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPVOStructColl() As NorvaTo.STRUCT.TPRPPRPVOStruct

#End Region

    End Structure
#End Region

#Region "TPRPPRPGRCollStruct"
    ''' <summary>
    ''' Structure Table PRP.PRPGR_PropertyGroup
    ''' </summary>
    ''' <remarks></remarks>
    <System.Serializable>
    Public Structure TPRPPRPGRCollStruct

#Region "Strucutre"

        ''' <summary>
        ''' Return Strucutre
        ''' </summary>
        ''' <remarks>Com a Mensagem de Erro etc</remarks>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' Colecção do Structure
        ''' </summary>
        Public TPRPPRPGRStructColl() As NorvaTo.STRUCT.TPRPPRPGRStruct

#End Region

    End Structure
#End Region

End Namespace
