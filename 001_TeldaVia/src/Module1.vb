' Loads settings from an older XML profile file into the shared MySettings object, and holds small
' helpers for form layout, mode names, fonts and version checks. ImportOldXML opens MyConfigFile,
' walks each /profile/section element, and hands it by its name attribute to one Parse routine.
' Each Parse routine walks that section's entry children and writes the parsed InnerText into the
' matching MySettings member. Section or entry names not listed are skipped, but any parse error
' propagates straight out of ImportOldXML because nothing here catches it. ReadFormPosition later
' reads BackgroundColor and DefaultFont, which only the Forms section fills in.
Imports System.Xml
Imports rigapi
Imports System.Drawing.Text
Imports System.Text.RegularExpressions


Module Module1

    ''' <summary>
    ''' Has three members with the default underlying values 0, 1 and 2.
    ''' </summary>
    Public Enum EnuFreq
        PSK
        RTTY
        MFSK
    End Enum
    ''' <summary>
    ''' Boolean.Parse accepts only "True" or "False" (any case, surrounding whitespace allowed); any
    ''' other text throws FormatException. An entry without a name attribute makes
    ''' Attributes("name") Nothing, so .Value throws.
    ''' </summary>
    Sub ParseDefaults(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries
            Select Case action.Attributes("name").Value
                Case "MacroMenu"
                    MySettings.ShowMacroMenu = Boolean.Parse(action.InnerText)
                Case "TopMost"
                    MySettings.TopMost = Boolean.Parse(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Reads the saved geometry for one window. Integer.Parse uses the current culture. If an entry
    ''' name appears twice, the later entry overwrites the earlier one. Left/Top/Width/Height may
    ''' come in any order.
    ''' </summary>
    Sub ParseSoundConfig(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "Left"
                    MySettings.SoundConfigProps.left = Integer.Parse(action.InnerText)

                Case "Top"
                    MySettings.SoundConfigProps.top = Integer.Parse(action.InnerText)

                Case "Width"
                    MySettings.SoundConfigProps.width = Integer.Parse(action.InnerText)
                Case "Height"
                    MySettings.SoundConfigProps.height = Integer.Parse(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Same entry pattern as ParseSoundConfig, but it writes to N3FJPConfigProps.
    ''' </summary>
    Sub ParseN3FJPConfig(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "Left"
                    MySettings.N3FJPConfigProps.left = Integer.Parse(action.InnerText)

                Case "Top"
                    MySettings.N3FJPConfigProps.top = Integer.Parse(action.InnerText)

                Case "Width"
                    MySettings.N3FJPConfigProps.width = Integer.Parse(action.InnerText)
                Case "Height"
                    MySettings.N3FJPConfigProps.height = Integer.Parse(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Main-window geometry. ReadFormPosition applies these numbers and falls back to 100,100 when
    ''' they do not fit the screens.
    ''' </summary>
    Sub ParseForm1(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "Left"
                    MySettings.MainFormProps.left = Integer.Parse(action.InnerText)
                Case "Top"
                    MySettings.MainFormProps.top = Integer.Parse(action.InnerText)
                Case "Height"
                    MySettings.MainFormProps.height = Integer.Parse(action.InnerText)
                Case "Width"
                    MySettings.MainFormProps.width = Integer.Parse(action.InnerText)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Same geometry pattern, applied to WaterfallProps.
    ''' </summary>
    Sub ParseWarterfall(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "Left"
                    MySettings.WaterfallProps.left = Integer.Parse(action.InnerText)

                Case "Top"
                    MySettings.WaterfallProps.top = Integer.Parse(action.InnerText)

                Case "Width"
                    MySettings.WaterfallProps.width = Integer.Parse(action.InnerText)
                Case "Height"
                    MySettings.WaterfallProps.height = Integer.Parse(action.InnerText)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Same geometry pattern, applied to MacroEditorProps.
    ''' </summary>
    Sub ParseMacroEditor(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "Left"
                    MySettings.MacroEditorProps.left = Integer.Parse(action.InnerText)

                Case "Top"
                    MySettings.MacroEditorProps.top = Integer.Parse(action.InnerText)

                Case "Width"
                    MySettings.MacroEditorProps.width = Integer.Parse(action.InnerText)
                Case "Height"
                    MySettings.MacroEditorProps.height = Integer.Parse(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Colours go through ConvertColor, so they may be a packed integer or one of the prefixed
    ''' forms. The font text must be in a form that StringToFont can parse.
    ''' </summary>
    Sub ParseRXBuffer(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries
            Select Case action.Attributes("name").Value
                Case "BackColor"
                    MySettings.RXBufferBackColor = ConvertColor(action.InnerText)
                Case "ForeColor"
                    MySettings.RXBufferForeColor = ConvertColor(action.InnerText)
                Case "Font"
                    MySettings.RXBufferFont = StringToFont(action.InnerText)

            End Select
        Next
    End Sub
    ''' <summary>
    ''' Each bank owns ten consecutive columns of MacroDef, starting at idx * 10. Row 0 holds the ID
    ''' and row 1 holds the text. For example, section MacroBank3 with entry "Text7" writes
    ''' MacroDef(1, 37). ImportOldXML passes idx 0 to 9, so MacroDef must reach column 99.
    ''' </summary>
    Sub ParseMacros(ByVal node As Xml.XmlNode, ByVal idx As Integer)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries
            Select Case action.Attributes("name").Value
                Case "ID0"
                    MySettings.MacroDef(0, idx * 10 + 0) = action.InnerText
                Case "Text0"
                    MySettings.MacroDef(1, idx * 10 + 0) = action.InnerText
                Case "ID1"
                    MySettings.MacroDef(0, idx * 10 + 1) = action.InnerText
                Case "Text1"
                    MySettings.MacroDef(1, idx * 10 + 1) = action.InnerText
                Case "ID2"
                    MySettings.MacroDef(0, idx * 10 + 2) = action.InnerText
                Case "Text2"
                    MySettings.MacroDef(1, idx * 10 + 2) = action.InnerText
                Case "ID3"
                    MySettings.MacroDef(0, idx * 10 + 3) = action.InnerText
                Case "Text3"
                    MySettings.MacroDef(1, idx * 10 + 3) = action.InnerText
                Case "ID4"
                    MySettings.MacroDef(0, idx * 10 + 4) = action.InnerText
                Case "Text4"
                    MySettings.MacroDef(1, idx * 10 + 4) = action.InnerText
                Case "ID5"
                    MySettings.MacroDef(0, idx * 10 + 5) = action.InnerText
                Case "Text5"
                    MySettings.MacroDef(1, idx * 10 + 5) = action.InnerText
                Case "ID6"
                    MySettings.MacroDef(0, idx * 10 + 6) = action.InnerText
                Case "Text6"
                    MySettings.MacroDef(1, idx * 10 + 6) = action.InnerText
                Case "ID7"
                    MySettings.MacroDef(0, idx * 10 + 7) = action.InnerText
                Case "Text7"
                    MySettings.MacroDef(1, idx * 10 + 7) = action.InnerText
                Case "ID8"
                    MySettings.MacroDef(0, idx * 10 + 8) = action.InnerText
                Case "Text8"
                    MySettings.MacroDef(1, idx * 10 + 8) = action.InnerText
                Case "ID9"
                    MySettings.MacroDef(0, idx * 10 + 9) = action.InnerText
                Case "Text9"
                    MySettings.MacroDef(1, idx * 10 + 9) = action.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' BankNames is one comma-separated string, so a bank name cannot contain a comma. Empty text
    ''' gives a one-element array holding an empty string.
    ''' </summary>
    Sub ParseMacro(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries
            Select Case action.Attributes("name").Value
                Case "SelectedBank"
                    MySettings.MacroSelectedBank = Integer.Parse(action.InnerText)
                Case "BankNames"
                    ' A String passed where Split expects Char converts to its first character,
                    ' here the comma.
                    MySettings.MacroBankNames = action.InnerText.Split(",")
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Same conversions as ParseRXBuffer, applied to the transmit buffer's settings.
    ''' </summary>
    Sub ParseTXBuffer(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value

                Case "Font"
                    MySettings.TXBufferFont = StringToFont(action.InnerText)
                Case "ForeColor"
                    MySettings.TXBufferForeColor = ConvertColor(action.InnerText)
                Case "BackColor"
                    MySettings.TXBufferBackColor = ConvertColor(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Turns stored colour text into a Color in one of three forms. A purely numeric string is
    ''' treated as a packed 32-bit ARGB value. "NamedColor:Red" goes through ColorConverter.
    ''' "ARGBColor:255:0:128:0" gives A=255, R=0, G=128, B=0. Any other prefix leaves ClrX at its
    ''' default, which is Color.Empty.
    ''' </summary>
    Function ConvertColor(ByVal c As String) As System.Drawing.Color
        Dim ClrX As System.Drawing.Color
        ' IsNumeric also accepts text such as "1.5", which Integer.Parse then rejects with
        ' FormatException.
        If IsNumeric(c) Then
            ClrX = Color.FromArgb(Integer.Parse(c))
        Else
            ' Split on ":" returns the prefix in p(0). A string with no colon yields a one-element
            ' array, so p(1) is only read inside the matching Case branches.
            Dim p() = c.Split(":")
            Select Case p(0)
                Case "NamedColor"
                    Dim cz = New ColorConverter
                    ClrX = CType(cz.ConvertFromString(p(1)), Color)

                ' All four components must be present and lie in 0 to 255, or Integer.Parse or
                ' Color.FromArgb throws.
                Case "ARGBColor"
                    Dim a As Integer = Integer.Parse(p(1))
                    Dim r As Integer = Integer.Parse(p(2))
                    Dim g As Integer = Integer.Parse(p(3))
                    Dim b As Integer = Integer.Parse(p(4))
                    ClrX = Color.FromArgb(a, r, g, b)

            End Select
        End If
        Return ClrX

    End Function

    ''' <summary>
    ''' Unlike the buffer sections, the background colour goes straight to
    ''' ColorConverter.ConvertFrom, so the NamedColor:/ARGBColor: prefixes and packed integers
    ''' handled by ConvertColor are not handled here.
    ''' </summary>
    Sub ParseForms(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "BackColor"
                    Dim cnv As New ColorConverter
                    MySettings.BackgroundColor = cnv.ConvertFrom(action.InnerText)
                Case "Font"
                    MySettings.DefaultFont = StringToFont(action.InnerText)

            End Select
        Next
    End Sub
    ''' <summary>
    ''' RTTYShift is stored as parsed, with no range check.
    ''' </summary>
    Sub ParseEngine(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "RTTYShift"
                    MySettings.RTTYShift = Integer.Parse(action.InnerText)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Stores the text as given, with no validation, so an empty entry becomes an empty string. The
    ''' entry names are matched case-sensitively, for example "FirstName" in the file fills
    ''' MySettings.Firstname.
    ''' </summary>
    Sub ParsePersonal(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries

            Select Case action.Attributes("name").Value
                Case "WebAddress"
                    MySettings.WebAddress = action.InnerText
                Case "VP"
                    MySettings.VP = action.InnerText
                Case "TenTen"
                    MySettings.TenTen = action.InnerText
                Case "QTH"
                    MySettings.QTH = action.InnerText
                Case "P070"
                    MySettings.P070 = action.InnerText
                Case "Grid"
                    MySettings.Grid = action.InnerText
                Case "FirstName"
                    MySettings.Firstname = action.InnerText
                Case "EPC"
                    MySettings.EPC = action.InnerText
                Case "Email"
                    MySettings.EMail = action.InnerText
                Case "Callsign"
                    MySettings.Callsign = action.InnerText
                Case "County"
                    MySettings.County = action.InnerText
                Case "CWID"
                    MySettings.CWID = action.InnerText
            End Select
        Next

    End Sub


    ''' <summary>
    ''' Mixes three kinds of value: flags go through Boolean.Parse, numbers through Integer.Parse,
    ''' and the two COM port names are kept as raw text. A single malformed value throws and stops
    ''' the rest of the import, including sections later in the file.
    ''' </summary>
    Sub ParseSound(ByVal node As Xml.XmlNode)
        Dim entries As XmlNodeList = node.SelectNodes("entry")
        For Each action As XmlNode In entries
            Select Case action.Attributes("name").Value
                Case "AFC"
                    MySettings.AFC = Boolean.Parse(action.InnerText)
                Case "WFType"
                    MySettings.WFType = Integer.Parse(action.InnerText)
                Case "WFStart"
                    MySettings.WFStart = Integer.Parse(action.InnerText)
                Case "WaterFallRadioFreq"
                    MySettings.WaterFallRadioFreq = Boolean.Parse(action.InnerText)
                Case "NET"
                    MySettings.NET = Boolean.Parse(action.InnerText)
                Case "FSKInvert"
                    MySettings.FSKInvert = Boolean.Parse(action.InnerText)
                Case "FreqCenter"
                    MySettings.FreqCenter = Boolean.Parse(action.InnerText)
                Case "FilterSelection"
                    MySettings.FilterSelection = Integer.Parse(action.InnerText)
                Case "FFTType"
                    MySettings.FFTType = Integer.Parse(action.InnerText)
                Case "DeviceOut"
                    MySettings.DeviceOut = Integer.Parse(action.InnerText)
                Case "DeviceIn"
                    MySettings.DeviceIn = Integer.Parse(action.InnerText)
                Case "COMPortDTR"
                    MySettings.ComPortDTR = Boolean.Parse(action.InnerText)
                Case "COMPortRTS"
                    MySettings.ComPortRTS = Boolean.Parse(action.InnerText)
                Case "CenterFreq"
                    MySettings.CenterFreq = Integer.Parse(action.InnerText)
                Case "COMPort"
                    MySettings.COMPort = action.InnerText
                Case "DigitalGain"
                    MySettings.DigitalGain = Integer.Parse(action.InnerText)
                Case "DigitalSpeedMFSK"
                    MySettings.DigitalSpeedMFSK = Integer.Parse(action.InnerText)
                Case "DigitalSpeedPSK"
                    MySettings.DigitalSpeedPSK = Integer.Parse(action.InnerText)
                Case "DigitalSpeedRTTY"
                    MySettings.DigitalSpeedRTTY = Integer.Parse(action.InnerText)
                Case "FSKMark"
                    MySettings.FSKMark = Integer.Parse(action.InnerText)
                Case "RTTYDiddle"
                    MySettings.RTTYDiddle = Integer.Parse(action.InnerText)
                Case "RXFreq"
                    MySettings.RXFreq = Integer.Parse(action.InnerText)
                Case "WaterFallWidth"
                    MySettings.WaterFallWidth = Integer.Parse(action.InnerText)
                Case "AFCWidth"
                    MySettings.AFCWidth = Integer.Parse(action.InnerText)
                Case "DigitalMode"
                    MySettings.DigitalMode = Integer.Parse(action.InnerText)
                Case "TXFreq"
                    MySettings.TXFreq = Integer.Parse(action.InnerText)
                Case "TFSKCOMPort"
                    MySettings.TFSKCOMPort = action.InnerText
            End Select
        Next

    End Sub

    ''' <summary>
    ''' If the file does not exist, nothing happens and MySettings keeps whatever values it already
    ''' had. Malformed XML makes Load throw. Sections are handled in document order, so a repeated
    ''' section overwrites values from an earlier one.
    ''' </summary>
    Public Sub ImportOldXML()
        If System.IO.File.Exists(MyConfigFile) Then
            Dim xmldoc As New Xml.XmlDocument

            xmldoc.Load(MyConfigFile)

            ' The path is absolute, so the root element must be named profile. Sections nested any
            ' deeper are not visited.
            Dim sections As XmlNodeList = xmldoc.SelectNodes("/profile/section")
            For Each section As XmlNode In sections
                Select Case section.Attributes("name").Value
                    Case "Defaults"
                        ParseDefaults(section)
                    Case "Sound"
                        ParseSound(section)
                    Case "Personal"
                        ParsePersonal(section)
                    Case "Engine"
                        ParseEngine(section)
                    Case "Forms"
                        ParseForms(section)
                    Case "TXBuffer"
                        ParseTXBuffer(section)
                    Case "Macro"
                        ParseMacro(section)
                    Case "RXBuffer"
                        ParseRXBuffer(section)
                    ' Each MacroBankN section passes its digit as the bank index, which
                    ' ParseMacros uses to pick columns N*10 to N*10+9.
                    Case "MacroBank0"
                        ParseMacros(section, 0)
                    Case "MacroBank1"
                        ParseMacros(section, 1)
                    Case "MacroBank2"
                        ParseMacros(section, 2)
                    Case "MacroBank3"
                        ParseMacros(section, 3)
                    Case "MacroBank4"
                        ParseMacros(section, 4)
                    Case "MacroBank5"
                        ParseMacros(section, 5)
                    Case "MacroBank6"
                        ParseMacros(section, 6)
                    Case "MacroBank7"
                        ParseMacros(section, 7)
                    Case "MacroBank8"
                        ParseMacros(section, 8)
                    Case "MacroBank9"
                        ParseMacros(section, 9)
                    Case "MacroEditor"
                        ParseMacroEditor(section)
                    Case "frmWaterFall"
                        ParseWarterfall(section)
                    Case "Form1"
                        ParseForm1(section)
                    ' Section names are compared exactly, so this spelling must match the file
                    ' character for character.
                    Case "frmN3FJPCocnfig"
                        ParseN3FJPConfig(section)
                    Case "frmSound"
                        ParseSoundConfig(section)
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared colour and font, then restores the saved position and size only if they
    ''' fit inside the combined screen area. The loop finds the furthest right and bottom edges
    ''' across all monitors. For example, two 1920x1080 monitors at (0,0) and (1920,0) give
    ''' screenX=3840 and screenY=1080. Colour and font are set even when props is Nothing.
    ''' </summary>
    Public Sub ReadFormPosition(ByVal frm As Form, ByVal props As ClsSettings.FormProps)
        Dim screenX As Integer = 0
        Dim screenY As Integer = 0

        For Each scrn As Screen In Screen.AllScreens
            If scrn.Bounds.Y + scrn.Bounds.Height > screenY Then
                screenY = (scrn.Bounds.Height + scrn.Bounds.Y)
            End If
            If scrn.Bounds.X + scrn.Bounds.Width > screenX Then
                screenX = (scrn.Bounds.Width + scrn.Bounds.X)
            End If
        Next

        frm.BackColor = MySettings.BackgroundColor
        frm.Font = MySettings.DefaultFont

        If props Is Nothing Then Exit Sub

        ' Requires top and left strictly above zero and the whole window to fit. With left=3000
        ' and width=900 on the screens above, 3000 < 2940 fails, so the form moves to 100,100.
        ' This also means monitors at negative coordinates never keep a saved position.
        If props.top > 0 And props.left > 0 And props.top < screenY - props.height And props.left < screenX - props.width Then
            frm.Top = props.top
            frm.Left = props.left
        Else
            frm.Left = 100
            frm.Top = 100
        End If
        ' Comparing against Nothing here means comparing with 0, so a zero width skips resizing.
        ' Fixed-border forms keep their designed size.
        If frm.FormBorderStyle = FormBorderStyle.Sizable AndAlso props.width <> Nothing Then
            frm.Height = props.height
            frm.Width = props.width
        End If
    End Sub

    ''' <summary>
    ''' The top and left defaults of 100 equal the fallback position in ReadFormPosition. A width or
    ''' height of 0 marks that no size has been saved.
    ''' </summary>
    Class FormProps
        Public top As Integer = 100
        Public left As Integer = 100
        Public height As Integer = 0
        Public width As Integer = 0

        Public BorderStyle As System.Windows.Forms.FormBorderStyle = FormBorderStyle.Sizable
    End Class

    ''' <summary>
    ''' Keeps only the ASCII digits 0 to 9. For example, "14.070 MHz" becomes "14070", and text with
    ''' no digits becomes an empty string.
    ''' </summary>
    Public Function StripCharacters(ByVal str As String) As String
        Dim rx = New Regex("[^0-9]")
        Return rx.Replace(str, "")
    End Function
    ''' <summary>
    ''' The mode is matched case-insensitively, but speed must match exactly. For example,
    ''' ("qpsk-u", "63") gives "PSK63". A PSK speed not listed falls back to PSK31. An MFSK speed
    ''' other than "15.625" gives MFSK8. Any other mode is returned upper-cased.
    ''' </summary>
    Public Function FormatMode(ByVal mode As String, ByVal speed As String) As String
        Dim fmode As String = ""
        Select Case mode.ToUpper
            Case "BPSK", "QPSK-L", "QPSK-U"
                Select Case speed
                    Case "31"
                        fmode = "PSK31"
                    Case "63"
                        fmode = "PSK63"
                    Case "125"
                        fmode = "PSK125"
                    Case "250"
                        fmode = "PSK250"
                    Case Else
                        fmode = "PSK31"
                End Select
            Case "FSK", "RTTY-L", "RTTY-U", "TINYFSK"
                fmode = "RTTY"
            Case "MFSK-L", "MFSK-U"
                Select Case speed
                    Case "15.625"
                        fmode = "MFSK16"
                    Case Else
                        fmode = "MFSK8"
                End Select

            Case Else
                fmode = mode.ToUpper
        End Select
        Return fmode
    End Function

    ''' <summary>
    ''' Contains is case-sensitive, and the branch order matters: "MFSK" also contains "FSK", so
    ''' MFSK is tested first. The speed is appended unchanged, so ("BPSK", "31") gives "PSK31" and
    ''' ("MFSK-U", "15.625") gives "MFSK15.625".
    ''' </summary>
    Public Function GetN3FJPmode(ByVal mode As String, ByVal Speed As String) As String
        Dim logmode As String = ""
        If mode.Contains("PSK") Then
            logmode = "PSK" + Speed

        ElseIf mode.Contains("RTTY") Then
            logmode = "RTTY"

        ElseIf mode.Contains("MFSK") Then
            logmode = "MFSK" + Speed

        ElseIf mode.Contains("FSK") Then
            logmode = "RTTY"

        ElseIf mode.Contains("TINYFSK") Then
            logmode = "RTTY"
        Else
            logmode = mode
        End If
        Return logmode
    End Function


    ''' <summary>
    ''' Produces culture-invariant font text through the Font TypeConverter, for example family name
    ''' plus point size.
    ''' </summary>
    Function FontToString(ByVal fnt As Drawing.Font) As String
        Dim tc As System.ComponentModel.TypeConverter
        tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font))
        Return tc.ConvertToInvariantString(fnt)
    End Function

    ''' <summary>
    ''' ConvertFromString parses using the current culture, unlike the invariant text FontToString
    ''' writes. Text the converter cannot parse throws.
    ''' </summary>
    Function StringToFont(ByVal arg As String) As System.Drawing.Font
        Dim tc As System.ComponentModel.TypeConverter
        tc = System.ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font))
        Return CType(tc.ConvertFromString(arg), System.Drawing.Font)
    End Function


    ''' <summary>
    ''' Compares two four-part versions field by field, most significant first, and returns True
    ''' only if newversion is strictly greater. For example, new {1,3,0,0} against current {1,2,9,9}
    ''' is True at the second field. Equal versions return False. Both arrays need at least four
    ''' numeric elements, or indexing or CInt throws, and any elements past the fourth are ignored.
    ''' </summary>
    Public Function CheckVersion(ByVal newversion() As String, ByVal CurrentVersion() As String) As Boolean
        Dim nv() As Integer = {CInt(newversion(0)), CInt(newversion(1)), CInt(newversion(2)), CInt(newversion(3))}
        Dim cv() As Integer = {CInt(CurrentVersion(0)), CInt(CurrentVersion(1)), CInt(CurrentVersion(2)), CInt(CurrentVersion(3))}
        Dim isNewVersion As Boolean = False
        If nv(0) > cv(0) Then
            isNewVersion = True

        ElseIf nv(0) = cv(0) And nv(1) > cv(1) Then
            isNewVersion = True

        ElseIf nv(0) = cv(0) And nv(1) = cv(1) And nv(2) > cv(2) Then
            isNewVersion = True

        ElseIf nv(0) = cv(0) And nv(1) = cv(1) And nv(2) = cv(2) And nv(3) > cv(3) Then
            isNewVersion = True
        End If
        Return isNewVersion
    End Function
End Module
