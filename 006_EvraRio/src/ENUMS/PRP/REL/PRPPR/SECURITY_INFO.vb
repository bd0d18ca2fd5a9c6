' Defines Long codes 10700 through 10708 for login credentials, login token and server connection
' settings. Each member carries an ma_Description key. The codes run consecutively with no gaps,
' so a new member has to take a value not already used here.
Imports WellaVan.ATTRIBUTES

Namespace ENUMS.PRP.REL.PRPPR

    ''' <summary>
    ''' Security_Information
    ''' </summary>
    <ma_Description("Security_Information")>
    Public Enum SECURITY_INFO As Long

        ''' <summary>
        ''' Login_account
        ''' </summary>
        <ma_Description("Login_account")>
        LoginAccount = 10700

        ''' <summary>
        ''' Login_password
        ''' </summary>
        <ma_Description("Login_password")>
        LoginPassword = 10701

        ''' <summary>
        ''' Login_password_salt
        ''' </summary>
        <ma_Description("Login_password_salt")>
        LoginPasswordSalt = 10702

        ''' <summary>
        ''' Login_password_iteration
        ''' </summary>
        <ma_Description("Login_password_iterations")>
        LoginPasswordIterration = 10703

        ''' <summary>
        ''' Login_token
        ''' </summary>
        <ma_Description("Login_token")>
        LoginToken = 10704

        ''' <summary>
        ''' Login_token_valid_until
        ''' </summary>
        <ma_Description("Login_token_valid_until")>
        LoginTokenValidUntil = 10705

        ''' <summary>
        ''' Server_host
        ''' </summary>
        <ma_Description("Server_host")>
        ServerHost = 10706

        ''' <summary>
        ''' Port_number
        ''' </summary>
        <ma_Description("Port_number")>
        PortNumber = 10707

        ''' <summary>
        ''' HostPath continues the run at 10708. Unlike the members above, it has no XML summary,
        ''' and its description key has no underscores.
        ''' </summary>
        <ma_Description("HostPath")>
        HostPath = 10708
    End Enum
End Namespace
