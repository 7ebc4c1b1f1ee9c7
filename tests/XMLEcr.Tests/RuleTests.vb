Imports XMLEcr

''' <summary>The rules the first commit's code rests on that need no database or register.</summary>
Public Class RuleTests
    ''' <summary>
    ''' The two-digit checksum is the sum of the payload's bytes, mod 256, then mod 100. For "00/v/"
    ''' that is 48+48+47+118+47 = 308, 308 mod 256 = 52, 52 mod 100 = 52, so the good packet is
    ''' "00/v/52".
    ''' </summary>
    <Fact>
    Public Sub VerifyClipsAGoodPacketAndRefusesBadOnes()
        Dim v As New UdpVerify.Verify
        Dim payload = Text.Encoding.ASCII.GetBytes("00/v/")
        Dim sum As Integer = payload.Sum(Function(b) CInt(b)) Mod 256 Mod 100
        Dim good = payload.Concat(Text.Encoding.ASCII.GetBytes(sum.ToString("00"))).ToArray()
        ' The next assertion only holds if verifypacket hands back a shorter array through the
        ' variable. After a match, good holds the payload without its two checksum digits.
        Assert.True(v.verifypacket(good))
        Assert.Equal("00/v/", Text.Encoding.ASCII.GetString(good))
        ' Adding one, wrapped into 0 to 99, gives a checksum that differs from the right one in
        ' every case, including 99 becoming 00.
        Dim bad = payload.Concat(Text.Encoding.ASCII.GetBytes(((sum + 1) Mod 100).ToString("00"))).ToArray()
        Assert.False(v.verifypacket(bad))
        ' Two bytes leave nothing before the checksum. The call must return False here rather than
        ' throw.
        Assert.False(v.verifypacket(New Byte() {48, 48}))
    End Sub

    ''' <summary>
    ''' The flags' children become fields of their own. The enum stays one field holding its items,
    ''' and the &lt;null/&gt; child is not among them. cmd="p P" is split on its space into the Cmd
    ''' array.
    ''' </summary>
    Private Shared ReadOnly Device As XElement =
        <Device db="T1">
            <Group group="db" c="Tables">
                <PLU cmd="p P" cmdt="r w" AppendTailSlash="t">
                    <Code type="integer" c="Code" length="4" readonly="x"/>
                    <Name type="string" c="Name" length="20" escchar="~" fixed="1"/>
                    <Options type="flags">
                        <Active c="Active" default="1">1</Active>
                        <Hidden c="Secret" hidden="t">2</Hidden>
                    </Options>
                    <Vat type="enums" name="Vat" c="VAT" default="1">
                        <null/>
                        <A c="A">1</A>
                        <B c="B">2</B>
                    </Vat>
                </PLU>
            </Group>
        </Device>

    <Fact>
    Public Sub ReadXmlGivesFieldsFlagsAndEnumsWithTheTableAttributes()
        Dim list = New ToSql().ReadXML(Device, "PLU")
        ' Fields come in document order. Flags are named by their child elements, and the enum by
        ' its element name "Vat", not by its name attribute.
        Assert.Equal({"Code", "Name", "Active", "Hidden", "Vat"}, list.Select(Function(f) f.Name))
        Dim code = list(0), name = list(1), active = list(2), secret = list(3), vat = list(4)
        Assert.Equal({"p", "P"}, code.Cmd)
        ' readonly="x" still reads as True, and so does AppendTailSlash="t" on the table element,
        ' which every field carries.
        Assert.True(code.ReadOnly And code.AppendTailSlash)
        Assert.Equal(frmPLU.Types.STRING, name.Types)
        Assert.True(name.FixedLength)
        Assert.Equal("~", name.EscapeCharacter)
        ' With length 20 but no maxlength attribute, MaxLength stays -1.
        Assert.Equal(-1, name.MaxLength)
        Assert.Equal(frmPLU.Types.BIT, active.Types)
        ' A flag's Value is its element text, and its Default comes from its default attribute.
        Assert.Equal("1", active.Value)
        Assert.Equal("1", active.Default)
        Assert.True(secret.Hidden)
        Assert.Equal(frmPLU.Types.ENUMS, vat.Types)
        Assert.Equal({"A", "B"}, vat.Enums.Select(Function(e) e.Name))
        Assert.Equal("1", vat.Default)
    End Sub

    <Fact>
    Public Sub ReadXmlRefusesAFieldWithAnUnknownType()
        ' The copy is changed, not the shared element, so the other facts still read the original
        ' device.
        Dim badType = New XElement(Device)
        badType...<Code>.Single.SetAttributeValue("type", "colour")
        ' An unknown type stops the whole read, and the message names the field, Code.
        Dim ex = Assert.Throws(Of ArgumentOutOfRangeException)(Sub() Call New ToSql().ReadXML(badType, "PLU"))
        Assert.Contains("Code", ex.Message)
    End Sub

    <Fact>
    Public Sub TypesMapToDatabaseTypesAndValues()
        Assert.Equal(frmPLU.Types.QUANTITY, StringToTypes("Quantity"))
        ' A numeric string is not taken as an enum value; it throws like any unknown name.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() StringToTypes("99"))
        ' A length range "1-20" gives its upper bound as the text size.
        Assert.Equal("TEXT(20)", TypeToDbType(frmPLU.Types.STRING, "1-20"))
        Assert.Equal("DECIMAL(12, 2)", TypeToDbType(frmPLU.Types.AMOUNT, "12"))
        Assert.Equal("YesNo", TypeToDbType(frmPLU.Types.BIT, "1"))
        ' Only the leading digits of an integer are kept: "12abc" gives "12".
        Assert.Equal("12", ToDbType(frmPLU.Types.INTEGER, "12abc"))
        ' Trailing spaces are trimmed, leading ones kept.
        Assert.Equal("  x", ToDbType(frmPLU.Types.STRING, "  x  "))
        Assert.Equal("1", ToDbType(frmPLU.Types.ENUMS, "Yes"))
        ' A reserved word is bracketed for SQL; other names pass unchanged.
        Assert.Equal("[Index]", ReservedToNormal("Index"))
        Assert.Equal("Price", ReservedToNormal("Price"))
    End Sub

    <Fact>
    Public Sub ResponseSetsBothLevelCodesAndRefusesAShortReply()
        ' The reply splits on "/" into 00, B, 1, 12, 0 and an empty last item. Items 3 and 4 give
        ' the two level codes.
        Dim key As New KeyboardKey With {.Response = "00/B/1/12/0/"}
        Assert.Equal(12, CInt(key.Level1Code))
        Assert.Equal(0, CInt(key.Level2Code))
        ' "00/B/" splits into only three items, so reading item 3 throws.
        Assert.Throws(Of IndexOutOfRangeException)(Sub() key.Response = "00/B/")
        ' Level 1 the clerk code, level 2 the customer code.
        key.Response = "00/B/2/27/28/"
        ' Setting Response again replaces both codes, and the descriptions follow the new codes 27
        ' and 28.
        Assert.Equal({"ΚΩΔΙΚΟΣ ΧΕΙΡΙΣΤΗ", "ΚΩΔΙΚΟΣ ΠΕΛΑΤΗ"}, {key.Description1, key.Description2})
    End Sub
End Class
