' Fills WinForms ComboBoxes with fixed pick lists: state abbreviations, three-letter country
' codes, two-digit card expiry months and expiry years. Load is an extension method; it clears the
' box, adds a blank first entry, then appends items for the chosen LoadComboEnum value. State and
' country entries come from a new Globals instance on each call, whose property getters build the
' hard-coded lists the first time they find them null or empty. ToNothing is a separate helper
' that turns an empty string into Nothing before a value is stored. Option Strict Off is what lets
' the expiry-year code convert between Integer and String implicitly.
Option Strict Off
Option Explicit On
Imports qCheck.modExtensions


''' <summary>
''' Extension methods in VB must live in a Module, which is why Load sits here rather than in a
''' class; the Module also scopes the nested enum and classes.
''' </summary>
Module modExtensions

    ''Intellisense functions
    <System.Runtime.CompilerServices.Extension()> Public Sub Load(cb As System.Windows.Forms.ComboBox, TypeData As LoadComboEnum)
        ''Description: This extension allows us to populate State, country, number of months, expiration years, based on 
        ''            TypeData. Just stuff it in a switch and you are good to go. 

        cb.Items.Clear()

        ' There is no Case Else, so a value outside the four enum members leaves the box empty,
        ' because Items.Clear has already run.
        Select Case TypeData
            ' Every branch first adds a blank item, so the real entries start at index 1 and the
            ' user can pick "nothing selected".
            Case LoadComboEnum.States
                ' The blank first entry lets a caller treat SelectedIndex 0, or an empty
                ' SelectedItem, as no state chosen.
                cb.Items.Add("")

                ''States
                For Each State As clsStates In New Globals().States
                    ' Only the abbreviation is added, so SelectedItem and Text hold the two-letter
                    ' code, for example "AL", and never the full name. The items follow FillStates
                    ' order: 51 entries, alphabetical by name, with DC included.
                    cb.Items.Add(State.Abbreviation)
                Next

            ' Same pattern as States, but after filling it preselects the USA entry.
            Case LoadComboEnum.Countries
                cb.Items.Add("")

                ''Countries
                For Each Country As clsCountries In New Globals().Countries
                    ' Only the three-letter code is shown. Several countries in FillCountries
                    ' share a code (nine entries use "UMI", five use "ATA"), so the box holds
                    ' repeated, identical-looking items. Selecting by text matches the first of
                    ' them.
                    cb.Items.Add(Country.Abbreviation)
                Next
                ' "USA" is the first country in FillCountries, so it sits at index 1, right after
                ' the blank entry, and becomes the initial selection.
                cb.SelectedItem = "USA"
                cb.SelectedValue = "Unites States of America"
            ' Months are added as zero-padded strings, giving 13 items in all: blank, then "01"
            ' through "12".
            Case LoadComboEnum.CardExpMonth
                cb.Items.Add("")
                For i = 1 To 12
                    ' PadLeft(2, "0"c) only pads single digits: 1 becomes "01", while 10, 11 and
                    ' 12 are already two characters and stay as they are.
                    cb.Items.Add(i.ToString.PadLeft(2, "0"c))
                Next
            ' Lists the current year and the ten years after it as short year numbers, giving 12
            ' items with the blank one.
            Case LoadComboEnum.CardExpYear
                cb.Items.Add("")
                Dim Yr As String
                ' Now.Year is an Integer; under Option Strict Off it is converted implicitly into
                ' the String Yr, for example "2031".
                Yr = Now.Year
                ' Substring(2, 2) keeps the last two characters of the four-digit year, and the
                ' implicit conversion turns them into an Integer. "2031" gives "31" and then 31;
                ' for a year ending in "05" the leading zero is lost and y1 is 5.
                Dim y1 As Integer = Yr.ToString.Substring(2, 2)
                ' The current short year goes first. Because y1 is an Integer, a year ending in
                ' "05" is added as "5", not "05", unlike the padded months.
                cb.Items.Add(y1.ToString)
                For f = 1 To 10
                    ' Each value is y1 plus an offset with no wrap at 100. y1 = 31 yields "32"
                    ' through "41", while y1 = 95 would yield "96" through "105".
                    cb.Items.Add((y1 + f).ToString)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' This is an ordinary module function, not an extension. VB's = treats Nothing and "" as
    ''' equal, so both a null string and an empty string return Nothing; any other value, including
    ''' whitespace such as " ", is passed through.
    ''' </summary>
    Public Function ToNothing(s As String) As Object
        ''Helper function to assist in converting an empty string to DBNull.Value
        If s = "" Then
            Return Nothing ''This will result in a DBNull.Value
        Else
            ' The same string is returned boxed as Object, so the caller gets one return type that
            ' can hold either a value or Nothing.
            Return s
        End If
    End Function

    ''' <summary>
    ''' Each member matches one Case in Load. A new member produces an empty combo until a matching
    ''' Case is added there.
    ''' </summary>
    Public Enum LoadComboEnum
        ''used by the Load() extension
        States
        ''' <summary>
        ''' Countries is the only list Load preselects, choosing "USA".
        ''' </summary>
        Countries
        CardExpMonth
        ''' <summary>
        ''' The year count comes from Load's loop bounds: the current year plus ten.
        ''' </summary>
        CardExpYear
    End Enum

    ''' <summary>
    ''' A name/abbreviation pair; FillStates builds these and Load reads only Abbreviation, so
    ''' StateName is not used in this module.
    ''' </summary>
    Public Class clsStates
        Public Property StateName As String
        Public Property Abbreviation As String
        ''' <summary>
        ''' The argument order is name first, then abbreviation, as every call in FillStates passes
        ''' them.
        ''' </summary>
        Public Sub New(sName As String, sAbbrev As String)
            StateName = sName
            Abbreviation = sAbbrev
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as clsStates, but the abbreviation holds a three-letter code that more than one
    ''' entry may share.
    ''' </summary>
    Public Class clsCountries
        Public Property CountryName As String
        Public Property Abbreviation As String
        ''' <summary>
        ''' The name comes first, then the code; FillCountries relies on this order in every call.
        ''' </summary>
        Public Sub New(sName As String, sAbbrev As String)
            CountryName = sName
            Abbreviation = sAbbrev
        End Sub
    End Class


    ''' <summary>
    ''' The backing fields are instance fields, not Shared. Every New Globals() therefore starts
    ''' empty and rebuilds its lists on first access, and a change made through one instance is not
    ''' seen by another.
    ''' </summary>
    Public Class Globals

        ''This providesan interface to get at data in global variables that are not really designed to change.
        ''Just call New Globals().QType. You get the idea. 
        ''If data is available to one class, its available to ANY class. 
        ''These data are used as a source for various populations uch as combo box Items.

        Public Property States As List(Of clsStates)
            Get
                ' Creating the list on demand ensures FillStates never appends to a null list;
                ' FillStates itself does not check for one.
                If _States Is Nothing Then _States = New List(Of clsStates)
                ' A list that is null or has zero items is refilled with the defaults. Assigning
                ' Nothing or an empty list through the setter, then reading the property, gives
                ' back all 51 built-in states.
                If _States.Count = 0 Then FillStates()
                ' The internal list itself is returned. A caller's Add or Remove changes what this
                ' instance returns later, and removing every entry brings the defaults back on the
                ' next read.
                Return _States
            End Get
            Set(value As List(Of clsStates))
                ' The setter stores the caller's list reference as it is. A non-empty list
                ' replaces the defaults entirely, because the getter only fills when the count is
                ' zero.
                _States = value
            End Set
        End Property
        ''' <summary>
        ''' Backing store for States; it stays null until the getter or setter first runs.
        ''' </summary>
        Private _States As List(Of clsStates)

        Public Property Countries As List(Of clsCountries)
            Get
                ' Mirrors the States getter: a null list is created first so that FillCountries
                ' can append to it.
                If _Countries Is Nothing Then _Countries = New List(Of clsCountries)
                ' FillCountries runs only when the list is empty, so a non-empty list assigned by
                ' a caller is never mixed with the defaults.
                If _Countries.Count = 0 Then FillCountries()
                Return _Countries
            End Get
            Set(value As List(Of clsCountries))
                ' Stores the reference as given; the next get returns it unchanged unless it is
                ' empty.
                _Countries = value
            End Set
        End Property
        ''' <summary>
        ''' Backing store for Countries; it is null until first use.
        ''' </summary>
        Private _Countries As List(Of clsCountries)

        ''' <summary>
        ''' Appends all 51 entries without clearing first, so calling it on a non-empty list would
        ''' duplicate them. Only the States getter calls it, and only when the count is zero.
        ''' </summary>
        Private Sub FillStates()
            _States.Add(New clsStates("Alabama", "AL"))
            _States.Add(New clsStates("Alaska", "AK"))
            _States.Add(New clsStates("Arizona", "AZ"))
            _States.Add(New clsStates("Arkansas", "AR"))
            _States.Add(New clsStates("California", "CA"))
            _States.Add(New clsStates("Colorado", "CO"))
            _States.Add(New clsStates("Connecticut", "CT"))
            _States.Add(New clsStates("Delaware", "DE"))
            ' DC is kept in alphabetical position between Delaware and Florida, so it appears in
            ' the state combo as "DC".
            _States.Add(New clsStates("District Of Columbia", "DC"))
            _States.Add(New clsStates("Florida", "FL"))
            _States.Add(New clsStates("Georgia", "GA"))
            _States.Add(New clsStates("Hawaii", "HI"))
            _States.Add(New clsStates("Idaho", "ID"))
            _States.Add(New clsStates("Illinois", "IL"))
            _States.Add(New clsStates("Indiana", "IN"))
            _States.Add(New clsStates("Iowa", "IA"))
            _States.Add(New clsStates("Kansas", "KS"))
            _States.Add(New clsStates("Kentucky", "KY"))
            _States.Add(New clsStates("Louisiana", "LA"))
            _States.Add(New clsStates("Maine", "ME"))
            _States.Add(New clsStates("Maryland", "MD"))
            _States.Add(New clsStates("Massachusetts", "MA"))
            _States.Add(New clsStates("Michigan", "MI"))
            _States.Add(New clsStates("Minnesota", "MN"))
            _States.Add(New clsStates("Mississippi", "MS"))
            _States.Add(New clsStates("Missouri", "MO"))
            _States.Add(New clsStates("Montana", "MT"))
            _States.Add(New clsStates("Nebraska", "NE"))
            _States.Add(New clsStates("Nevada", "NV"))
            _States.Add(New clsStates("New Hampshire", "NH"))
            _States.Add(New clsStates("New Jersey", "NJ"))
            _States.Add(New clsStates("New Mexico", "NM"))
            _States.Add(New clsStates("New York", "NY"))
            _States.Add(New clsStates("North Carolina", "NC"))
            _States.Add(New clsStates("North Dakota", "ND"))
            _States.Add(New clsStates("Ohio", "OH"))
            _States.Add(New clsStates("Oklahoma", "OK"))
            _States.Add(New clsStates("Oregon", "OR"))
            _States.Add(New clsStates("Pennsylvania", "PA"))
            _States.Add(New clsStates("Rhode Island", "RI"))
            _States.Add(New clsStates("South Carolina", "SC"))
            _States.Add(New clsStates("South Dakota", "SD"))
            _States.Add(New clsStates("Tennessee", "TN"))
            _States.Add(New clsStates("Texas", "TX"))
            _States.Add(New clsStates("Utah", "UT"))
            _States.Add(New clsStates("Vermont", "VT"))
            _States.Add(New clsStates("Virginia", "VA"))
            _States.Add(New clsStates("Washington", "WA"))
            _States.Add(New clsStates("West Virginia", "WV"))
            _States.Add(New clsStates("Wisconsin", "WI"))
            _States.Add(New clsStates("Wyoming", "WY"))
        End Sub
        ''' <summary>
        ''' Appends 267 entries without clearing, and runs only from the Countries getter when the
        ''' list is empty. The United States and Canada come first; the rest are in rough
        ''' alphabetical order by formal name, and Load shows them in this order because nothing
        ''' sorts them.
        ''' </summary>
        Private Sub FillCountries()
            ' Must stay the first entry so that "USA" sits at index 1 after Load's blank item,
            ' where Load preselects it.
            _Countries.Add(New clsCountries("United States of America", "USA"))
            _Countries.Add(New clsCountries("Canada", "CAN"))
            _Countries.Add(New clsCountries("Aland", "ALA"))
            _Countries.Add(New clsCountries("Anguilla", "AIA"))
            _Countries.Add(New clsCountries("Antigua and Barbuda", "ATG"))
            _Countries.Add(New clsCountries("Arab Republic of Egypt", "EGY"))
            _Countries.Add(New clsCountries("Argentine Republic", "ARG"))
            _Countries.Add(New clsCountries("Aruba", "ABW"))
            _Countries.Add(New clsCountries("Ascension", "ASC"))
            _Countries.Add(New clsCountries("Australian Antarctic Territory", "ATA"))
            _Countries.Add(New clsCountries("Bailiwick of Guernsey", "GGY"))
            _Countries.Add(New clsCountries("Bailiwick of Jersey", "JEY"))
            ' "UMI" is shared by nine entries, starting here and ending with Wake Island. They all
            ' show as the same text in the combo, so the chosen item cannot tell them apart.
            _Countries.Add(New clsCountries("Baker Island", "UMI"))
            _Countries.Add(New clsCountries("Barbados", "BRB"))
            _Countries.Add(New clsCountries("Belize", "BLZ"))
            _Countries.Add(New clsCountries("Bermuda", "BMU"))
            _Countries.Add(New clsCountries("Bolivarian Republic of Venezuela", "VEN"))
            _Countries.Add(New clsCountries("Bosnia and Herzegovina", "BIH"))
            _Countries.Add(New clsCountries("Bouvet Island", "BVT"))
            ' "ATA" is also used for four other entries, so these five appear as identical items
            ' in the country combo.
            _Countries.Add(New clsCountries("British Antarctic Territory", "ATA"))
            _Countries.Add(New clsCountries("British Indian Ocean Territory", "IOT"))
            _Countries.Add(New clsCountries("British Virgin Islands", "VGB"))
            _Countries.Add(New clsCountries("Burkina Faso", "BFA"))
            _Countries.Add(New clsCountries("Cayman Islands", "CYM"))
            _Countries.Add(New clsCountries("Central African Republic", "CAF"))
            _Countries.Add(New clsCountries("Clipperton Island", "PYF"))
            ' This entry and the next one share "GLP" with Overseas Region of Guadeloupe further
            ' down, giving three identical combo items.
            _Countries.Add(New clsCountries("Collectivity of Saint Barthelemy", "GLP"))
            _Countries.Add(New clsCountries("Collectivity of Saint Martin", "GLP"))
            _Countries.Add(New clsCountries("Collectivity of the Wallis and Futuna Islands", "WLF"))
            _Countries.Add(New clsCountries("Commonwealth of Australia", "AUS"))
            _Countries.Add(New clsCountries("Commonwealth of Dominica", "DMA"))
            _Countries.Add(New clsCountries("Commonwealth of Puerto Rico", "PRI"))
            _Countries.Add(New clsCountries("Commonwealth of The Bahamas", "BHS"))
            _Countries.Add(New clsCountries("Commonwealth of The Northern Mariana Islands", "MNP"))
            _Countries.Add(New clsCountries("Cook Islands", "COK"))
            _Countries.Add(New clsCountries("Co-operative Republic of Guyana", "GUY"))
            ' "AUS" is used here, for Commonwealth of Australia and for Ashmore and Cartier
            ' Islands, so all three show the same code.
            _Countries.Add(New clsCountries("Coral Sea Islands Territory", "AUS"))
            _Countries.Add(New clsCountries("Czech Republic", "CZE"))
            _Countries.Add(New clsCountries("Democratic People's Republic of Korea", "PRK"))
            _Countries.Add(New clsCountries("Democratic Republic of Sao Tome and Principe", "STP"))
            _Countries.Add(New clsCountries("Democratic Republic of the Congo", "COD"))
            _Countries.Add(New clsCountries("Democratic Republic of Timor-Leste", "TLS"))
            _Countries.Add(New clsCountries("Democratic Socialist Republic of Sri Lanka", "LKA"))
            _Countries.Add(New clsCountries("Departmental Collectivity of Mayotte", "MYT"))
            _Countries.Add(New clsCountries("Dominican Republic", "DOM"))
            _Countries.Add(New clsCountries("Falkland Islands (Islas Malvinas)", "FLK"))
            _Countries.Add(New clsCountries("Faroe Islands", "FRO"))
            _Countries.Add(New clsCountries("Federal Democratic Republic of Ethiopia", "ETH"))
            _Countries.Add(New clsCountries("Federal Republic of Germany", "DEU"))
            _Countries.Add(New clsCountries("Federal Republic of Nigeria", "NGA"))
            _Countries.Add(New clsCountries("Federated States of Micronesia", "FSM"))
            _Countries.Add(New clsCountries("Federation of Saint Kitts and Nevis", "KNA"))
            _Countries.Add(New clsCountries("Federative Republic of Brazil", "BRA"))
            _Countries.Add(New clsCountries("French Republic", "FRA"))
            _Countries.Add(New clsCountries("Gabonese Republic", "GAB"))
            _Countries.Add(New clsCountries("Gibraltar", "GIB"))
            _Countries.Add(New clsCountries("Grand Duchy of Luxembourg", "LUX"))
            _Countries.Add(New clsCountries("Great Socialist People's Libyan Arab Jamahiriya", "LBY"))
            _Countries.Add(New clsCountries("Greenland", "GRL"))
            _Countries.Add(New clsCountries("Grenada", "GRD"))
            _Countries.Add(New clsCountries("Hashemite Kingdom of Jordan", "JOR"))
            _Countries.Add(New clsCountries("Hellenic Republic", "GRC"))
            _Countries.Add(New clsCountries("Hong Kong Special Administrative Region", "HKG"))
            _Countries.Add(New clsCountries("Howland Island", "UMI"))
            _Countries.Add(New clsCountries("Independent State of Papua New Guinea", "PNG"))
            _Countries.Add(New clsCountries("Independent State of Samoa", "WSM"))
            _Countries.Add(New clsCountries("Ireland", "IRL"))
            _Countries.Add(New clsCountries("Islamic Republic of Iran", "IRN"))
            _Countries.Add(New clsCountries("Islamic Republic of Mauritania", "MRT"))
            _Countries.Add(New clsCountries("Islamic Republic of Pakistan", "PAK"))
            _Countries.Add(New clsCountries("Islamic State of Afghanistan", "AFG"))
            _Countries.Add(New clsCountries("Isle of Man", "IMN"))
            _Countries.Add(New clsCountries("Italian Republic", "ITA"))
            _Countries.Add(New clsCountries("Jamaica", "JAM"))
            _Countries.Add(New clsCountries("Japan", "JPN"))
            _Countries.Add(New clsCountries("Jarvis Island", "UMI"))
            _Countries.Add(New clsCountries("Johnston Atoll", "UMI"))
            _Countries.Add(New clsCountries("Kingdom of Bahrain", "BHR"))
            _Countries.Add(New clsCountries("Kingdom of Belgium", "BEL"))
            _Countries.Add(New clsCountries("Kingdom of Bhutan", "BTN"))
            _Countries.Add(New clsCountries("Kingdom of Cambodia", "KHM"))
            _Countries.Add(New clsCountries("Kingdom of Denmark", "DNK"))
            _Countries.Add(New clsCountries("Kingdom of Lesotho", "LSO"))
            _Countries.Add(New clsCountries("Kingdom of Morocco", "MAR"))
            _Countries.Add(New clsCountries("Kingdom of Norway", "NOR"))
            _Countries.Add(New clsCountries("Kingdom of Saudi Arabia", "SAU"))
            _Countries.Add(New clsCountries("Kingdom of Spain", "ESP"))
            _Countries.Add(New clsCountries("Kingdom of Swaziland", "SWZ"))
            _Countries.Add(New clsCountries("Kingdom of Sweden", "SWE"))
            _Countries.Add(New clsCountries("Kingdom of Thailand", "THA"))
            _Countries.Add(New clsCountries("Kingdom of the Netherlands", "NLD"))
            _Countries.Add(New clsCountries("Kingdom of Tonga", "TON"))
            _Countries.Add(New clsCountries("Kingman Reef", "UMI"))
            _Countries.Add(New clsCountries("Kyrgyz Republic", "KGZ"))
            _Countries.Add(New clsCountries("Lao People's Democratic Republic", "LAO"))
            _Countries.Add(New clsCountries("Lebanese Republic", "LBN"))
            _Countries.Add(New clsCountries("Macau Special Administrative Region", "MAC"))
            _Countries.Add(New clsCountries("Malaysia", "MYS"))
            _Countries.Add(New clsCountries("Midway Islands", "UMI"))
            _Countries.Add(New clsCountries("Mongolia", "MNG"))
            _Countries.Add(New clsCountries("Montserrat", "MSR"))
            ' "AZE" also belongs to Republic of Azerbaijan, so the combo shows it twice.
            _Countries.Add(New clsCountries("Nagorno-Karabakh Republic", "AZE"))
            _Countries.Add(New clsCountries("Navassa Island", "UMI"))
            _Countries.Add(New clsCountries("Negara Brunei Darussalam", "BRN"))
            _Countries.Add(New clsCountries("Nepal", "NPL"))
            _Countries.Add(New clsCountries("Netherlands Antilles", "ANT"))
            _Countries.Add(New clsCountries("New Caledonia", "NCL"))
            _Countries.Add(New clsCountries("New Zealand", "NZL"))
            _Countries.Add(New clsCountries("Niue", "NIU"))
            _Countries.Add(New clsCountries("Oriental Republic of Uruguay", "URY"))
            _Countries.Add(New clsCountries("Overseas Country of French Polynesia", "PYF"))
            _Countries.Add(New clsCountries("Overseas Region of Guadeloupe", "GLP"))
            _Countries.Add(New clsCountries("Overseas Region of Guiana", "GUF"))
            _Countries.Add(New clsCountries("Overseas Region of Martinique", "MTQ"))
            _Countries.Add(New clsCountries("Overseas Region of Reunion", "REU"))
            _Countries.Add(New clsCountries("Palmyra Atoll", "UMI"))
            _Countries.Add(New clsCountries("People's Democratic Republic of Algeria", "DZA"))
            _Countries.Add(New clsCountries("People's Republic of Bangladesh", "BGD"))
            _Countries.Add(New clsCountries("People's Republic of China", "CHN"))
            _Countries.Add(New clsCountries("Peter I Island", "ATA"))
            _Countries.Add(New clsCountries("Pitcairn Islands", "PCN"))
            _Countries.Add(New clsCountries("Portuguese Republic", "PRT"))
            _Countries.Add(New clsCountries("Pridnestrovian Moldavian Republic", "MDA"))
            _Countries.Add(New clsCountries("Principality of Andorra", "AND"))
            _Countries.Add(New clsCountries("Principality of Liechtenstein", "LIE"))
            _Countries.Add(New clsCountries("Principality of Monaco", "MCO"))
            _Countries.Add(New clsCountries("Queen Maud Land", "ATA"))
            ' "GEO" is shared with Republic of Georgia and Republic of South Ossetia, giving three
            ' identical items.
            _Countries.Add(New clsCountries("Republic of Abkhazia", "GEO"))
            _Countries.Add(New clsCountries("Republic of Albania", "ALB"))
            _Countries.Add(New clsCountries("Republic of Angola", "AGO"))
            _Countries.Add(New clsCountries("Republic of Armenia", "ARM"))
            _Countries.Add(New clsCountries("Republic of Austria", "AUT"))
            _Countries.Add(New clsCountries("Republic of Azerbaijan", "AZE"))
            _Countries.Add(New clsCountries("Republic of Belarus", "BLR"))
            _Countries.Add(New clsCountries("Republic of Benin", "BEN"))
            _Countries.Add(New clsCountries("Republic of Bolivia", "BOL"))
            _Countries.Add(New clsCountries("Republic of Botswana", "BWA"))
            _Countries.Add(New clsCountries("Republic of Bulgaria", "BGR"))
            _Countries.Add(New clsCountries("Republic of Burundi", "BDI"))
            _Countries.Add(New clsCountries("Republic of Cameroon", "CMR"))
            _Countries.Add(New clsCountries("Republic of Cape Verde", "CPV"))
            _Countries.Add(New clsCountries("Republic of Chad", "TCD"))
            _Countries.Add(New clsCountries("Republic of Chile", "CHL"))
            _Countries.Add(New clsCountries("Republic of China", "TWN"))
            _Countries.Add(New clsCountries("Republic of Colombia", "COL"))
            _Countries.Add(New clsCountries("Republic of Costa Rica", "CRI"))
            _Countries.Add(New clsCountries("Republic of Cote d'Ivoire", "CIV"))
            _Countries.Add(New clsCountries("Republic of Croatia", "HRV"))
            _Countries.Add(New clsCountries("Republic of Cuba", "CUB"))
            _Countries.Add(New clsCountries("Republic of Cyprus", "CYP"))
            _Countries.Add(New clsCountries("Republic of Djibouti", "DJI"))
            _Countries.Add(New clsCountries("Republic of Ecuador", "ECU"))
            _Countries.Add(New clsCountries("Republic of El Salvador", "SLV"))
            _Countries.Add(New clsCountries("Republic of Equatorial Guinea", "GNQ"))
            _Countries.Add(New clsCountries("Republic of Estonia", "EST"))
            _Countries.Add(New clsCountries("Republic of Finland", "FIN"))
            _Countries.Add(New clsCountries("Republic of Georgia", "GEO"))
            _Countries.Add(New clsCountries("Republic of Ghana", "GHA"))
            _Countries.Add(New clsCountries("Republic of Guatemala", "GTM"))
            _Countries.Add(New clsCountries("Republic of Guinea", "GIN"))
            _Countries.Add(New clsCountries("Republic of Guinea-Bissau", "GNB"))
            _Countries.Add(New clsCountries("Republic of Haiti", "HTI"))
            _Countries.Add(New clsCountries("Republic of Honduras", "HND"))
            _Countries.Add(New clsCountries("Republic of Hungary", "HUN"))
            _Countries.Add(New clsCountries("Republic of Iceland", "ISL"))
            _Countries.Add(New clsCountries("Republic of India", "IND"))
            _Countries.Add(New clsCountries("Republic of Indonesia", "IDN"))
            _Countries.Add(New clsCountries("Republic of Iraq", "IRQ"))
            _Countries.Add(New clsCountries("Republic of Kazakhstan", "KAZ"))
            _Countries.Add(New clsCountries("Republic of Kenya", "KEN"))
            _Countries.Add(New clsCountries("Republic of Kiribati", "KIR"))
            _Countries.Add(New clsCountries("Republic of Korea", "KOR"))
            _Countries.Add(New clsCountries("Republic of Latvia", "LVA"))
            _Countries.Add(New clsCountries("Republic of Liberia", "LBR"))
            _Countries.Add(New clsCountries("Republic of Lithuania", "LTU"))
            _Countries.Add(New clsCountries("Republic of Macedonia", "MKD"))
            _Countries.Add(New clsCountries("Republic of Madagascar", "MDG"))
            _Countries.Add(New clsCountries("Republic of Malawi", "MWI"))
            _Countries.Add(New clsCountries("Republic of Maldives", "MDV"))
            _Countries.Add(New clsCountries("Republic of Mali", "MLI"))
            _Countries.Add(New clsCountries("Republic of Malta", "MLT"))
            _Countries.Add(New clsCountries("Republic of Mauritius", "MUS"))
            ' "MDA" is also used by Pridnestrovian Moldavian Republic, so two combo items read
            ' "MDA".
            _Countries.Add(New clsCountries("Republic of Moldova", "MDA"))
            _Countries.Add(New clsCountries("Republic of Montenegro", "MNE"))
            _Countries.Add(New clsCountries("Republic of Mozambique", "MOZ"))
            _Countries.Add(New clsCountries("Republic of Namibia", "NAM"))
            _Countries.Add(New clsCountries("Republic of Nauru", "NRU"))
            _Countries.Add(New clsCountries("Republic of Nicaragua", "NIC"))
            _Countries.Add(New clsCountries("Republic of Niger", "NER"))
            _Countries.Add(New clsCountries("Republic of Palau", "PLW"))
            _Countries.Add(New clsCountries("Republic of Panama", "PAN"))
            _Countries.Add(New clsCountries("Republic of Paraguay", "PRY"))
            _Countries.Add(New clsCountries("Republic of Peru", "PER"))
            _Countries.Add(New clsCountries("Republic of Poland", "POL"))
            _Countries.Add(New clsCountries("Republic of Rwanda", "RWA"))
            _Countries.Add(New clsCountries("Republic of San Marino", "SMR"))
            _Countries.Add(New clsCountries("Republic of Senegal", "SEN"))
            _Countries.Add(New clsCountries("Republic of Serbia", "SRB"))
            _Countries.Add(New clsCountries("Republic of Seychelles", "SYC"))
            _Countries.Add(New clsCountries("Republic of Sierra Leone", "SLE"))
            _Countries.Add(New clsCountries("Republic of Singapore", "SGP"))
            _Countries.Add(New clsCountries("Republic of Slovenia", "SVN"))
            _Countries.Add(New clsCountries("Republic of Somaliland", "SOM"))
            _Countries.Add(New clsCountries("Republic of South Africa", "ZAF"))
            _Countries.Add(New clsCountries("Republic of South Ossetia", "GEO"))
            _Countries.Add(New clsCountries("Republic of Suriname", "SUR"))
            _Countries.Add(New clsCountries("Republic of Tajikistan", "TJK"))
            _Countries.Add(New clsCountries("Republic of the Congo", "COG"))
            _Countries.Add(New clsCountries("Republic of the Fiji Islands", "FJI"))
            _Countries.Add(New clsCountries("Republic of The Gambia", "GMB"))
            _Countries.Add(New clsCountries("Republic of the Marshall Islands", "MHL"))
            _Countries.Add(New clsCountries("Republic of the Philippines", "PHL"))
            _Countries.Add(New clsCountries("Republic of the Sudan", "SDN"))
            _Countries.Add(New clsCountries("Republic of Trinidad and Tobago", "TTO"))
            _Countries.Add(New clsCountries("Republic of Turkey", "TUR"))
            _Countries.Add(New clsCountries("Republic of Uganda", "UGA"))
            _Countries.Add(New clsCountries("Republic of Uzbekistan", "UZB"))
            _Countries.Add(New clsCountries("Republic of Vanuatu", "VUT"))
            _Countries.Add(New clsCountries("Republic of Yemen", "YEM"))
            _Countries.Add(New clsCountries("Republic of Zambia", "ZMB"))
            _Countries.Add(New clsCountries("Republic of Zimbabwe", "ZWE"))
            _Countries.Add(New clsCountries("Romania", "ROU"))
            _Countries.Add(New clsCountries("Ross Dependency", "ATA"))
            _Countries.Add(New clsCountries("Russian Federation", "RUS"))
            _Countries.Add(New clsCountries("Saint Helena", "SHN"))
            _Countries.Add(New clsCountries("Saint Lucia", "LCA"))
            _Countries.Add(New clsCountries("Saint Vincent and the Grenadines", "VCT"))
            _Countries.Add(New clsCountries("Slovak Republic", "SVK"))
            _Countries.Add(New clsCountries("Socialist Republic of Vietnam", "VNM"))
            _Countries.Add(New clsCountries("Solomon Islands", "SLB"))
            ' "SOM" is also used by Republic of Somaliland, so the combo shows it twice.
            _Countries.Add(New clsCountries("Somalia", "SOM"))
            _Countries.Add(New clsCountries("South Georgia & South Sandwich Islands", "SGS"))
            _Countries.Add(New clsCountries("State of Eritrea", "ERI"))
            _Countries.Add(New clsCountries("State of Israel", "ISR"))
            _Countries.Add(New clsCountries("State of Kuwait", "KWT"))
            _Countries.Add(New clsCountries("State of Qatar", "QAT"))
            _Countries.Add(New clsCountries("State of the Vatican City", "VAT"))
            _Countries.Add(New clsCountries("Sultanate of Oman", "OMN"))
            _Countries.Add(New clsCountries("Svalbard", "SJM"))
            _Countries.Add(New clsCountries("Swiss Confederation", "CHE"))
            _Countries.Add(New clsCountries("Syrian Arab Republic", "SYR"))
            _Countries.Add(New clsCountries("Territorial Collectivity of Saint Pierre and Miquelon", "SPM"))
            _Countries.Add(New clsCountries("Territory of American Samoa", "ASM"))
            _Countries.Add(New clsCountries("Territory of Ashmore and Cartier Islands", "AUS"))
            _Countries.Add(New clsCountries("Territory of Christmas Island", "CXR"))
            _Countries.Add(New clsCountries("Territory of Cocos (Keeling) Islands", "CCK"))
            _Countries.Add(New clsCountries("Territory of Guam", "GUM"))
            _Countries.Add(New clsCountries("Territory of Heard Island and McDonald Islands", "HMD"))
            _Countries.Add(New clsCountries("Territory of Norfolk Island", "NFK"))
            _Countries.Add(New clsCountries("Territory of the French Southern and Antarctic Lands", "ATF"))
            _Countries.Add(New clsCountries("Togolese Republic", "TGO"))
            _Countries.Add(New clsCountries("Tokelau", "TKL"))
            _Countries.Add(New clsCountries("Tristan da Cunha", "TAA"))
            _Countries.Add(New clsCountries("Tunisian Republic", "TUN"))
            ' "CYP" matches Republic of Cyprus, so these two entries share one combo text.
            _Countries.Add(New clsCountries("Turkish Republic of Northern Cyprus", "CYP"))
            _Countries.Add(New clsCountries("Turkmenistan", "TKM"))
            _Countries.Add(New clsCountries("Turks and Caicos Islands", "TCA"))
            _Countries.Add(New clsCountries("Tuvalu", "TUV"))
            _Countries.Add(New clsCountries("Ukraine", "UKR"))
            _Countries.Add(New clsCountries("Union of Comoros", "COM"))
            _Countries.Add(New clsCountries("Union of Myanmar", "MMR"))
            _Countries.Add(New clsCountries("United Arab Emirates", "ARE"))
            _Countries.Add(New clsCountries("United Kingdom of Great Britain and Northern Ireland", "GBR"))
            _Countries.Add(New clsCountries("United Mexican States", "MEX"))
            _Countries.Add(New clsCountries("United Republic of Tanzania", "TZA"))
            _Countries.Add(New clsCountries("United States Virgin Islands", "VIR"))
            ' This is the last of the nine "UMI" entries. Being last, it is the final item Load
            ' adds to the country combo.
            _Countries.Add(New clsCountries("Wake Island", "UMI"))
        End Sub


    End Class
End Module
