' Stand-in: start of the central price/order server stand-in (see TStandInServer.vb). Its address,
' data folder and part size are the settings in PriceServer.exe.config; data.xml in the data folder
' holds its companies (with their stock and documents), discounts, prices and price-list passwords.
Imports System.Configuration
Imports System.IO
Imports System.Xml.Serialization

Namespace Global.PriceServer

    Public Module Program

        Public Sub Main()
            Dim lDataFolder As String = ConfigurationManager.AppSettings("DataFolder")
            Using lServer As New TStandInServer(ConfigurationManager.AppSettings("Prefix"), lDataFolder, CInt(ConfigurationManager.AppSettings("PartSize")))
                Dim lDataFile As String = Path.Combine(lDataFolder, "data.xml")
                If File.Exists(lDataFile) Then
                    Using lStream As Stream = File.OpenRead(lDataFile)
                        lServer.Handler.Data = CType(New XmlSerializer(GetType(TServerData)).Deserialize(lStream), TServerData)
                    End Using
                End If
                lServer.Start()
                Console.WriteLine("Listening on " & ConfigurationManager.AppSettings("Prefix") & "; Enter stops.")
                Console.ReadLine()
            End Using
        End Sub

    End Module

End Namespace
