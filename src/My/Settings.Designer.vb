Namespace My

    ''' <summary>
    ''' Application settings: one RSA key pair as RsaEncryption makes it. The public key encrypts
    ''' the card numbers written to qCheck.DB; the private key decrypts them for the gateway.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<RSAKeyValue><Modulus>i0b7wPgqSQimrD3eYiRPdrZ+uH7JLORJj8Xsb3wkIzTgziAsNb6UHYVIylOEBGD8LjFLCvLv4k3zlX0W9lFhuSZnciChSnjBhVIeaBhmb2FYcoR0lSRL7UOzI6WX3xX5C/1/IkCpjHId68+4lDYoAXXPRk2nA4SCz0b0qHFA0ZU=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>")>
        Public ReadOnly Property PublicKey() As String
            Get
                Return CType(Me("PublicKey"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<RSAKeyValue><Modulus>i0b7wPgqSQimrD3eYiRPdrZ+uH7JLORJj8Xsb3wkIzTgziAsNb6UHYVIylOEBGD8LjFLCvLv4k3zlX0W9lFhuSZnciChSnjBhVIeaBhmb2FYcoR0lSRL7UOzI6WX3xX5C/1/IkCpjHId68+4lDYoAXXPRk2nA4SCz0b0qHFA0ZU=</Modulus><Exponent>AQAB</Exponent><P>jbzUhtBNkNdi9MDFhkaN7ehfR+6u9ANO7L6sH4nQZTrXHIAkKaWQXR+3jQUCi0YkPGH3S4hq55/MUETJomH3ww==</P><Q>+45mS0FLcGGyf4SVeWmmrTBf/XB9+iXtgCtNA/yH426/1SMt13bj8WNO8htblQ/0MZrQxaafdajQ0sVRNddTxw==</Q><DP>OjjsMGjWw/3GF3YsbYkD+ktvAFRqp6/INvXoLJhm835lKL72m+j30VkbBCGftuhcMDWp6OwjxfvdaMeo8DxAEw==</DP><DQ>xBV63VxXPpGY/tdNYGefWc6kdDyUpkGcQNT/4oSdNAYnGC+k0xhEk+uSJRx4Jdhaw7Pm2rqH/8IIjNLr+6kODw==</DQ><InverseQ>RI0+CGKhYV0H/2kH2ElNAaKLC6mTZ3tEoWGCN3jZiJYDo3V8irku3/okYDWzcWZ/AAPx8CgwZ8A652piry7NcQ==</InverseQ><D>SaiM1I1qr51nqIg/6F+TtxDlC+Xht2A0l1jxpjRdWFFK4ziYqQPViZdH29k3ZKl2NWfUbEH3JBRd0p2JW1PG/jiVB5sA27Z/7cnCVO7Q0Vyvq7idNbQLvMKbOWP4qPZEI37WDdjOYgnSjZyGI3R+w2Njq2eHe7mHSaU9Ew3vsLE=</D></RSAKeyValue>")>
        Public ReadOnly Property PrivateKey() As String
            Get
                Return CType(Me("PrivateKey"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.qCheck.My.MySettings
            Get
                Return Global.qCheck.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
