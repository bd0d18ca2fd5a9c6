' Groups GUID-formatted string constants for delivery notes, parcel and preannouncement documents,
' purchase-order communication and mail addresses, export format and FTP settings. Callers refer
' to them by qualified name. Because they are Const values, they are copied into the calling code
' at compile time, so changing one means recompiling every assembly that uses it.
Namespace TYPES.TCDProperty.PL.REL
    Public Class DELIVERY
        Public Const ElectronicDeliveryNote As String = "{285E0CCB-9043-4E50-A648-34EE6F40D606}"
        Public Const ElectronicDeliveryNoteEmail As String = "{CBCC3318-2503-4A05-B9FE-00D469628A88}"

        Public Const AddDeliveryNoteToParcel As String = "{81D2A444-CDE4-4FD0-BB6C-94E8EB3858AE}"
        Public Const CreatePreannouncementDocument As String = "{26713515-7F8A-444A-8157-59B74E3A0831}"


        Public Const PurchaseCommunicationType As String = "{DDB213E5-DA20-4394-A210-982B26641299}"

        Public Const PurchOrderEmailFrom As String = "{BD6B6B31-694C-43DF-8709-D5EE060C98ED}"
        Public Const PurchOrderEmailTo As String = "{3111F0D3-B253-4ECA-BE21-6D8365E668D6}"
        Public Const PurchOrderEmailcc As String = "{173E5A53-11F1-4B75-A321-AD57FD8C4933}"
        Public Const PurchOrderEmailbcc As String = "{797B569B-34CD-443E-8156-CCB3FD3AF7F8}"

        Public Const ExportFormat As String = "{F110295A-DE84-4D08-AA45-1AA707726E90}"

        ''' <summary>
        ''' FTPPath, FTPUser and FTPPassword also exist in INVOICING_INFO with different values, so
        ''' the class prefix decides which key is used.
        ''' </summary>
        Public Const FTPPath As String = "{0F09B819-4184-4B9D-9EFC-CDAC12F77F32}"
        Public Const FTPUser As String = "{301639F6-B6E4-4F98-83B4-A71F793A7254}"
        Public Const FTPPassword As String = "{21E439E5-F74A-4117-85E2-E8FA947741ED}"


    End Class
End Namespace
