' Reads the wrapper's URLs, keys and test-mode flag from appSettings on the first read of any
' property, then keeps them in shared fields. Each getter checks the loaded flag and calls
' LoadValues, which fills every field through the setters and then sets the flag. A value set
' before the first read is overwritten when that read loads the settings.
Imports System.Configuration
Imports System.Collections.Generic

''' <summary>
''' This class gets/sets values for the wrapper.
''' </summary>
Public NotInheritable Class WebServiceConfigurationWrapper

	Private Sub New() : End Sub

	Private Shared _AreValuesLoaded As Boolean

	Private Shared _testURL As String
	Private Shared _prodURL As String
	Private Shared _publicKey As String
	Private Shared _privateKey As String
	Private Shared _inTestMode As Boolean

	Public Shared Property PrivateKey As String
		Get
			If Not _AreValuesLoaded Then LoadValues()
			Return _privateKey
		End Get
		Set(value As String)
			_privateKey = value
		End Set
	End Property

	Public Shared Property PublicKey As String
		Get
			If Not _AreValuesLoaded Then LoadValues()
			Return _publicKey
		End Get
		Set(value As String)
			_publicKey = value
		End Set
	End Property

	Public Shared Property TestURL As String
		Get
			If Not _AreValuesLoaded Then LoadValues()
			Return _testURL
		End Get
		Set(value As String)
			_testURL = value
		End Set
	End Property

	Public Shared Property ProdURL As String
		Get
			If Not _AreValuesLoaded Then LoadValues()
			Return _prodURL
		End Get
		Set(value As String)
			_prodURL = value
		End Set
	End Property

	''' <summary>
	''' The property is typed String but the field is Boolean, so a get gives "True" or "False" and
	''' a set converts text back, throwing for text that isn't a boolean.
	''' </summary>
	Public Shared Property InTestMode As String
		Get
			If Not _AreValuesLoaded Then LoadValues()
			Return _inTestMode
		End Get
		Set(value As String)
			_inTestMode = value
		End Set
	End Property

	''
	'' Loads these values from configuration so we don't constantly
	'' read from the XML file.
	''
	Private Shared Sub LoadValues()
		TestURL = GetStringFromConfig("TestURL")
		ProdURL = GetStringFromConfig("ProdURL")
		InTestMode = GetBoolFromConfig("InTestMode")
		PublicKey = GetStringFromConfig("PublicKey")
		PrivateKey = GetStringFromConfig("PrivateKey")

		' Set only after all five keys have been read and parsed; if one throws, the flag stays
		' False and the next get tries loading again.
		_AreValuesLoaded = True
	End Sub

	Private Shared Function GetStringFromConfig(ByVal keyName As String) As String
		' A missing key makes AppSettings return Nothing, so ToString throws here.
		Return ConfigurationManager.AppSettings(keyName).ToString()
	End Function

	Private Shared Function GetIntFromConfig(ByVal keyName As String) As Integer

		Return Integer.Parse(GetStringFromConfig(keyName))
	End Function

	Private Shared Function GetBoolFromConfig(ByVal keyName As String) As Boolean

		Return Boolean.Parse(GetStringFromConfig(keyName))
	End Function

	Private Shared Function GetLongFromConfig(ByVal keyName As String) As Long
		Return Long.Parse(GetStringFromConfig(keyName))
	End Function

	''' <summary>
	''' "1,2,3" with ',' gives 1, 2, 3; an empty piece, as from a trailing comma, fails
	''' Integer.Parse.
	''' </summary>
	Private Shared Function GetDelimitedInt(ByVal keyName As String, ByVal delimitingChar As Char) As List(Of Integer)
		Dim lst As New List(Of Integer)
		For Each intstr As String In GetDelimitedString(keyName, delimitingChar)
			lst.Add(Integer.Parse(intstr))
		Next
		Return lst
	End Function

	Private Shared Function GetDelimitedString(ByVal keyName As String, ByVal delimitingChar As Char) As List(Of String)
		Dim arr() As String
		Dim lst As New List(Of String)
		Dim token As String = GetStringFromConfig(keyName)
		' Pieces keep their spaces, and an empty setting yields one empty string.
		arr = token.Split(delimitingChar)
		lst.AddRange(arr)
		Return lst
	End Function



End Class
