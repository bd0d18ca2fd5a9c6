Namespace CD
''' <summary>
''' Key texts under which the order settings are stored. The text often differs from the constant
''' name, for example pORD_ORDNUMBERINGPERCAT is "ORDERNUMBERINGPERCAT", so always refer to the
''' constant. Changing a text means values saved under the old key are no longer found.
''' </summary>
Public Class TCDParam

    Public Const cEBDMBSeqNr As String = "PR_DMB_SEQNR"


    Public Const cPDFTHRIFTEXPORTPATH As String = "PDFTHRIFTEXPORTPATH" ' PDF THRIFT EXPORT PATH

    ''' <summary>
    ''' Location of the documents
    ''' </summary>
    Public Const cThriftDocsLocation As String = "ORD_PAR_DOCSLOCATION"


    Public Const pORD_AUTOMATICCANCELPERIOD As String = "AUTO_CANCEL_PERIOD"
    Public Const pORD_CHECKDELIVERYDATE As String = "CHECKDELIVDATE"
    Public Const pORD_DEFAULTCURRENCY As String = "DEFAULTCURRENCY" ' default currency of the lang
    Public Const pORD_DESCRCODE As String = "DESCRCODE" ' IN SELECTION OF WHICH LANG CODE TO USE
    Public Const pORD_DEFAULTDESCRCODE As String = "DEFAULTDESCRCODE" ' IS THE DEFAULT LANG IN LANG SELECTION
    Public Const pORD_DOCPATH As String = "DOCPATH" ' PATH TO SAVE DOCUMENTS
    Public Const pORD_DOCTABLEPATH As String = "DOCTABLEPATH" ' PATH TO SAVE DOCUMENTS
    Public Const pORD_EMAILBODY As String = "EMAILBODY" ' EMAIL BODY TEXT WHEN SENDING MAIL
    Public Const pORD_EMAILPASSWORD As String = "EMAILPASSWORD" ' EMAIL PASSWORD
    Public Const pORD_EMAILSUBJECT As String = "EMAILSUBJECT" ' EMAIL SUBJECT TEXT WHEN SENDING MAIL
    Public Const pORD_EXPORTDIR As String = "EXPORTDIR" ' EXPORT DIRECTORY
    Public Const pORD_EXPORTORDERTOERP As String = "EXPORTORDERTOERP"
    Public Const pORD_LOCALGLOBALDB As String = "PAR_LOCALGLOBALDB"
    Public Const pORD_ORDARCHIVEPATH As String = "ORDARCHIVEPATH"
    Public Const pORD_ORDNUMBERINGPERCAT As String = "ORDERNUMBERINGPERCAT" ' ORDER ID NUMBERING SYSTEM
    Public Const pORD_PDFEXPORTPATH As String = "PDFEXPORTPATH"
    Public Const pORD_QUANTDATAFORMAT As String = "ORDQUANTDATAFORMAT"
    Public Const pORD_REACTORDERSENTTOERP As String = "REACTORDERSENTTOERP"

    ' reports path
    Public Const pORD_REPORTSPATH As String = "REPORTSPATH"
    'PDFEXPORTPATH
    'ORDERNUMBERINGPERCAT 1 ORDER NUMBERING SYSTEM PER Group else basic number
    'ORDQUANTDATAFORMAT 1 QUANTITY display NO DECIMALS else 2 decimals
    'REACTORDERSENTTOERP if 1 orders can be reactivated after having been sent to ERP
    'SELECTLATESTREPLA Method of selecting the latest replications if 1 when sent later but with same reference
    Public Const pORD_SELECTLATESTREPLA As String = "SELECTLATESTREPLA"

    ''' <summary>
    ''' The key text itself starts with pORD_ and reads UNLIMITORDCOPY. It must stay exactly as
    ''' written to match the stored setting.
    ''' </summary>
    Public Const pORD_UNLIMITEDORDERCOPY As String = "pORD_UNLIMITORDCOPY"

    Public Const pORD_SELECTMULTIARTICLES As String = "SELECTMULTIARTIC"
    ''' <summary>
    ''' This key text also carries the pORD_ prefix and must stay as written.
    ''' </summary>
    Public Const pORD_LINEAIRPROGRAMMING As String = "pORD_LINEAIRPROGRAM"

    ''' <summary>
    ''' Target order-transfer settings come as Type, Location, User and Password keys. The delivery
    ''' set abbreviates differently, for example ICLOCTARGETTYPE versus ICDELIVLOCTARGTYPE, so one
    ''' set's keys cannot be derived from the other by swapping a word.
    ''' </summary>
    Public Const pORD_ICOrderLocationTargetType As String = "ICLOCTARGETTYPE" ' IC TARGET ORDER TRANSFER LOCATION TYPE
    Public Const pORD_ICOrderLocationTarget As String = "ICLOCTARGET" ' IC TARGET ORDER TRANSFER LOCATION
    Public Const pORD_ICOrderLocationUserTarget As String = "ICLOCUSERTARGET" ' IC TARGET ORDER TRANSFER LOCATION USER
    Public Const pORD_ICOrderLocationPasswordTarget As String = "ICLOCPASSWTARGET" ' IC TARGET ORDER TRANSFER LOCATION PASSWORD
    Public Const pORD_ICActivation As String = "ICORDERACTIVATION" ' IC ORDER ACTIVATION
    Public Const pORD_CheckPreviousOrderTags As String = "ORDERTAGCHECK"
    Public Const pORD_CheckPreviousOrderlines As String = "ORDERLINECHECK"
    Public Const pORD_DAYSBACKFORCHECK As String = "DAYSBACKFORCHECK"
    Public Const pORD_COMPAREPERC As String = "COMPAREPERC"
    Public Const pORD_OVERRULEMINORDERQUANT As String = "OVERRULEMINORDQUANT"
    Public Const pORD_ICDeliveryLocationTargetType As String = "ICDELIVLOCTARGTYPE" ' IC TARGET DELIVERY TRANSFER LOCATION TYPE
    Public Const pORD_ICDeliveryLocationTarget As String = "ICDELIVLOCTARG" ' IC TARGET DELIVERY TRANSFER LOCATION
    Public Const pORD_ICDeliveryLocationUserTarget As String = "ICDELIVLOCUSERTARG" ' IC TARGET DELIVERY TRANSFER LOCATION USER
    Public Const pORD_ICDeliveryLocationPasswordTarget As String = "ICDELIVLOCPASSWTARG" ' IC TARGET DELIVERY TRANSFER LOCATION PASSWORD


    ''' <summary>
    ''' Source keys mirror the target keys, but with SOURCE for orders and SRC for deliveries, for
    ''' example ICLOCSOURCE versus ICDELIVLOCSRC.
    ''' </summary>
    Public Const pORD_ICOrderLocationSourceType As String = "ICLOCSOURCETYPE" ' IC SOURCE ORDER TRANSFER LOCATION TYPE
    Public Const pORD_ICOrderLocationSource As String = "ICLOCSOURCE" ' IC SOURCE ORDER TRANSFER LOCATION
    Public Const pORD_ICOrderLocationUserSource As String = "ICLOCUSERSOURCE" ' IC SOURCE ORDER TRANSFER LOCATION USER
    Public Const pORD_ICOrderLocationPasswordSource As String = "ICLOCPASSWSOURCE" ' IC SOURCE ORDER TRANSFER LOCATION PASSWORD
    Public Const pORD_ICDeliveryLocationSourceType As String = "ICDELIVLOCSRCTYPE" ' IC SOURCE DELIVERY TRANSFER LOCATION TYPE
    Public Const pORD_ICDeliveryLocationSource As String = "ICDELIVLOCSRC" ' IC SOURCE DELIVERY TRANSFER LOCATION
    Public Const pORD_ICDeliveryLocationUserSource As String = "ICDELIVLOCUSERSRC" ' IC SOURCE DELIVERY TRANSFER LOCATION USER
    Public Const pORD_ICDeliveryLocationPasswordSource As String = "ICDELIVLOCPASSWSRC" ' IC SOURCE DELIVERY TRANSFER LOCATION PASSWORD
    Public Const pORD_ICUID As String = "ICUID" ' IC UID
    Public Const pORD_CMRInfoLine01 As String = "CMRINFOLINE01" ' CMR Info line 1
    Public Const pORD_CMRInfoLine02 As String = "CMRINFOLINE02" ' CMR Info line 2
    Public Const pORD_CMRInfoLine03 As String = "CMRINFOLINE03" ' CMR Info line 3
    Public Const pORD_CMRInfoLine04 As String = "CMRINFOLINE04" ' CMR Info line 4
    Public Const pORD_CMRInfoLine05 As String = "CMRINFOLINE05" ' CMR Info line 5
    Public Const pORD_CMRInfoLine06 As String = "CMRINFOLINE06" ' CMR Info line 6
    Public Const pORD_CMRInfoLine07 As String = "CMRINFOLINE07" ' CMR Info line 7
    Public Const pORD_CMRInfoLine08 As String = "CMRINFOLINE08" ' CMR Info line 8
    Public Const pORD_CMRInfoLine09 As String = "CMRINFOLINE09" ' CMR Info line 9
    Public Const pORD_CMRInfoLine10 As String = "CMRINFOLINE10" ' CMR Info line 10
    Public Const pORD_DeliveryNoteCanPrint As String = "DELIVERYNOTECANPRINT" ' UserId can print the Delivery Note
    Public Const pORD_CMRCanPrint As String = "CMRCANPRINT" ' UserId can print the CMR
    Public Const pORD_CMRCanDriverAccept As String = "CMRCANDRIVERACCEPT" ' UserId can TREAT the CMR as Driver
    Public Const pORD_CMRCanDriverSign As String = "CMRCANDRIVERSIGN" ' UserId can SIGN the CMR as Driver
    Public Const pORD_CMRCanSenderSign As String = "CMRCANSENDERSIGN" ' UserId can SIGN the CMR as Sender
    Public Const pORD_CMRCanOpenDocumentDriver As String = "CMRCANOPENDOCDRIVER" ' UserId can open the document to handle by the driver
    Public Const pORD_EncryptedCMRPath As String = "CMRENCRYPTEDPATH" ' PATH OF THE ENCRYPTED CMR
    Public Const pORD_CMRDriverScreenPosition As String = "CMRDRIVERPOSITION" ' DEFINING THE SCREEN POSITION
    Public Const pORD_CMRScreenPosition As String = "CMRSCREENPOSITION" ' DEFINING THE SCREEN POSITION IN TABLE
    Public Const pORD_CMRTopOffset As String = "CMRTOPOFFSET" ' DEFINING THE TOP OFFSET
    Public Const pORD_CMRLeftOffset As String = "CMRLEFTOFFSET" ' DEFINING THE LEFT OFFSET
    Public Const pORD_CMRBackgroundImageFullPath As String = "CMRBCKIMGFULLPATH" ' DEFINING THE BACKGROUND IMAGE NAME
    Public Const pORD_CMRSavePDF As String = "CMRSAVEPDF" ' SAVING THE CMR AS PDF
    Public Const pORD_OrderCanPrint As String = "ORDERCANPRINT" ' UserId can print the Order Overview
    Public Const pORD_CMRShowPrevious As String = "CMRSHOWPREVIOUS" ' UserId show previous 
    Public Const pORD_CMRVersion As String = "CMRVERSION" ' UserId CMR version 
    Public Const pORD_PREANPERIOD As String = "PREANPERIOD" ' period of sales forecast action
    Public Const pORD_PREANDATAPATH As String = "PREANDATAPATH" ' Path of sales forecast action data
    Public Const pORD_POINVPATH As String = "POINVPATH" ' Path of purchase order invoice validation
    Public Const pORD_POINVPATHEFFECT As String = "POINVPATHEFFECT" ' Path of purchase order invoice validation

    Public Const pORD_ArticleSalesMonths As String = "ARTICLESALESMONTHS" ' Number of months of sales for preanalysis
    Public Const pORD_ASSIGNKEEPCANCELREQ As String = "ASSIGNKEEPCANCELREQ"


    ''' <summary>
    ''' The count key "ORD_PAR_ENDPOINTCNT" starts with the endpoint key text, so a prefix match on
    ''' "ORD_PAR_ENDPOINT" also hits the count key.
    ''' </summary>
    Public Const cORD_PAR_ENDPOINTCOUNT As String = "ORD_PAR_ENDPOINTCNT" ' number of Order Endpoints
    Public Const cORD_PAR_ENDPOINT As String = "ORD_PAR_ENDPOINT" ' first Order Endpoint, others are defined by appending counter 

    ''' <summary>
    ''' Same overlap here: "ORD_WIU_ENDPOINTCNT" starts with "ORD_WIU_ENDPOINT".
    ''' </summary>
    Public Const cORD_WIU_ENDPOINTCOUNT As String = "ORD_WIU_ENDPOINTCNT" ' number of Endpoints
    Public Const cORD_WIU_ENDPOINT As String = "ORD_WIU_ENDPOINT" ' first Endpoint, others are defined by appending counter 
    Public Const cORD_PAR_LICENSEPATH As String = "ORD_PAR_LICENSEPATH" ' PATH OF THE user installation info

End Class

End Namespace
