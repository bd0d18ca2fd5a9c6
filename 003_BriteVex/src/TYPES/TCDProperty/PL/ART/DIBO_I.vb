Namespace TYPES.TCDProperty.PL.ART
    ''' <summary>
    ''' Property identifiers for the Dibo-I personality steps. Callers reference the constant names,
    ''' so renaming one breaks them; the value is the key that stored data matches.
    ''' </summary>
    Public Class DIBO_I
        'Personality Steps
        Public Const S01CooldownPipes = "{F8DB2D0D-EE1B-49CB-ABB9-E78610DD85BC}"
        ''' <summary>
        ''' S01 and S02 come before the numbered steps: a pipe cool-down entry and a steam entry,
        ''' each a single identifier.
        ''' </summary>
        Public Const S02Steam = "{90BF62D0-2056-43DC-B776-6120F8D21E56}"
        ''' <summary>
        ''' From here to S42 the entries come in groups of four per step, in the order water
        ''' temperature, product, time, wait time. That gives forty identifiers for ten steps. A
        ''' further step would add four more in the same order.
        ''' </summary>
        Public Const S03Step01WaterTemperature = "{1F758B49-00C1-4644-92E9-8C0ED1A05327}"
        Public Const S04Step01Product = "{E202F43C-1A0A-4177-977E-56C63452A66D}"
        Public Const S05Step01Time = "{0541C02C-80E7-4E09-8E6B-02A0586D55CB}"
        Public Const S06Step01WaitTime = "{809CE260-2307-4A7C-8F81-282A466B4EC4}"
        ''' <summary>
        ''' The second group of four begins here. The number after S keeps counting through the list
        ''' and does not restart for each step.
        ''' </summary>
        Public Const S07Step02WaterTemperature = "{9AC0EC9F-8991-43E4-ACE9-9FE25E48CA90}"
        Public Const S08Step02Product = "{58257271-FFC4-493D-82F6-F539C3109E93}"
        Public Const S09Step01Time = "{5005A6D3-2416-40A8-AC70-828CA3920BB4}"
        Public Const S10Step02WaitTime = "{E8E708CF-4E95-4B11-AE20-EA0773F8751F}"
        ''' <summary>
        ''' Each value is a GUID string wrapped in braces. Const values are copied into calling code
        ''' when it compiles, so a changed value reaches another assembly only after that assembly
        ''' is rebuilt.
        ''' </summary>
        Public Const S11Step03WaterTemperature = "{CBBC5C35-F7E9-4634-988F-6066F7B3B41A}"
        Public Const S12Step03Product = "{1CAF8C25-EA9A-42D7-B5F9-F8095BB09EC1}"
        Public Const S13Step03Time = "{160F9E4A-6862-4AB8-A000-CB76C07EB618}"
        Public Const S14Step03WaitTime = "{640A6D1E-2F1D-492E-8369-FF393CA58DC6}"
        Public Const S15Step04WaterTemperature = "{6E559FC1-276E-430D-90A4-0971F5DF38E4}"
        Public Const S16Step04Product = "{3C75AC69-2983-48FC-BFD4-33DC8CA92BF9}"
        Public Const S17Step04Time = "{52461615-AB1F-4059-97EF-35B18A6493ED}"
        Public Const S18Step04WaitTime = "{C576DC50-183B-42BA-9DCD-73969D5016FD}"
        Public Const S19Step05WaterTemperature = "{96F28E68-2C06-4707-8580-309B4E05F538}"
        Public Const S20Step05Product = "{A4CB88C8-C0E8-40DE-8B2C-6B8E5EC0B2ED}"
        Public Const S21Step05Time = "{BCD11A18-C6CD-48F1-9BD9-F6213633C391}"
        Public Const S23Step05WaitTime = "{46F60511-1A6A-406C-A5AB-3CE9F38B20A2}"
        Public Const S23Step06WaterTemperature = "{2C58BC95-54E9-4721-8999-C2DF705AFA64}"
        Public Const S24Step06Product = "{C870A128-7BBF-450B-9AAA-30D227539CDC}"
        Public Const S25Step06Time = "{DBD98629-A17A-46FA-BD30-3706989DA322}"
        Public Const S26Step06WaitTime = "{18694CD3-B522-45D3-A7C8-97C9B06B8B73}"
        Public Const S27Step07WaterTemperature = "{4309B1A9-CC1C-4837-8895-437F4422E43A}"
        Public Const S28Step07Product = "{076E3B0F-B6A3-4396-9394-093B0AE32985}"
        Public Const S29Step07Time = "{E7AA25A5-4D81-4831-B4B0-0AA41236ED25}"
        Public Const S30Step07WaitTime = "{3E96C4E6-6614-4650-9763-A9369C2736CE}"
        Public Const S31Step08WaterTemperature = "{1F0125ED-F6A2-45CC-BA1E-542FCC0D5646}"
        Public Const S32Step09Product = "{9135BF36-B554-457D-A745-679EB8C90ED2}"
        Public Const S33Step08Time = "{E73C7CB0-662E-4091-946D-4F2550B32953}"
        Public Const S34Step08WaitTime = "{5FD9E943-DE1F-4861-B5C4-A138B57647BD}"
        Public Const S35Step09WaterTemperature = "{2CBC3D7E-3309-4DCE-9751-C0C1C2DC45A3}"
        Public Const S36Step09Product = "{56E92A6B-172B-4EFA-B491-37EE07B08800}"
        Public Const S37Step09Time = "{16BAA794-F351-490A-8740-AEED52B98D99}"
        Public Const S38Step09WaitTime = "{B881D452-72F9-4A63-916C-C1644846D305}"
        ''' <summary>
        ''' This group of four is the last of the numbered steps and ends at S42.
        ''' </summary>
        Public Const S39Step10WaterTemperature = "{13CCA887-722E-4771-9DE2-0721B2F708F5}"
        Public Const S40Step10Product = "{F4CFCBB9-E4B2-47C6-9D2B-160B0DAEAEEE}"
        Public Const S41Step10Time = "{070241CA-1270-49C2-A5FF-08B8E8C4871E}"
        Public Const S42Step10WaitTime = "{14BFF585-DF47-4C90-B343-5F850FAD311A}"
        ''' <summary>
        ''' Entries from S90 onward are not tied to a numbered step.
        ''' </summary>
        Public Const S90EndProgram = "{113E6DE3-C676-4A50-B822-78203F9FE457}"
        ''' <summary>
        ''' S91 and S92 form a pair: one identifier for the valve setting and one for its time.
        ''' </summary>
        Public Const S91Valve = "{3D3724D3-778B-40BA-8648-44756696C306}"
        Public Const S92ValveTime = "{D763317B-F097-446E-AAD4-064A6F70639D}"
    End Class
End Namespace
