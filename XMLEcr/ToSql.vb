''' <summary>
''' Turns an XML description of device commands into a flat list of MyDataSet field records and uses
''' that list to build database tables. The one-argument constructor reads every node grouped as
''' "db" through ReadXML(X). If the database named by the records' UniqueID is not listed in
''' frmMain.ServerDatabases, it creates that database, one table per distinct TableName through
''' ConstructSQL, and then PROFILE and STATS tables. The two-argument constructor only reads one
''' node through the richer ReadXML overload, which also copies command, encoding and option
''' attributes. Both overloads append to the shared MyDataSetList and return it, so successive reads
''' accumulate records.
''' </summary>
Public Class ToSql : Inherits MyDataSet
    ''' <summary>
    ''' Created as an empty list so ReadXML can Add to it right away; both overloads return this
    ''' same instance, so the assignments in the constructors hand the list back to itself.
    ''' </summary>
    Property MyDataSetList As New List(Of MyDataSet)
    ''' <summary>
    ''' Set to True both when the database already exists and after it has been built; the
    ''' parameterless and node constructors never set it.
    ''' </summary>
    Public Property CreatedSuccesfully As Boolean
    Sub New()

    End Sub
    'used to get all unique commands encoding and asign them to a tables
    Public Sub New(X As XElement)
        ' Every later step indexes MyDataSetList(0), so the XML must yield at least one record;
        ' with an empty list the indexer throws ArgumentOutOfRangeException.
        MyDataSetList = ReadXML(X)
        ' Processes pending window messages so the form can repaint after the possibly long XML
        ' read and before the database work starts.
        Application.DoEvents()
        ' UniqueID is the value of the root's first attribute, and every record gets the same one,
        ' so record 0's value serves as the database name.
        If frmMain.ServerDatabases.Contains(MyDataSetList(0).UniqueID) Then
            CreatedSuccesfully = True
        Else
            ' IIf picks the Greek or English alert text according to My.Settings.Greek.
            frmMain.Alert.Show(frmMain, frmMain.Text, IIf(My.Settings.Greek, "Δημιουργία βάσης δεδομένων " & MyDataSetList(0).UniqueID, "Creating database " & MyDataSetList(0).UniqueID))
            CreateDatabase(MyDataSetList(0).UniqueID)
            ' Many records share a TableName (one per field), so Distinct makes sure each table is
            ' created only once, in order of first appearance.
            For Each t In (MyDataSetList.Select(Function(c) c.TableName).Distinct())
                CreateTable(MyDataSetList(0).UniqueID, ConstructSQL(t, MyDataSetList))
            Next
            'createprofile
            Dim Profile As New MyDataSet
            ' A PROFILE table holding one 255-character string column; because its name is
            ' PROFILE, ConstructSQL leaves out the PROFILE_ID column it adds to every other table.
            Profile.TableName = "PROFILE"
            Profile.Name = "ProfileName"
            Profile.Types = frmPLU.Types.STRING
            Profile.Length = 255

            Dim ProfileList As New List(Of MyDataSet)
            ProfileList.Add(Profile)
            ' ConstructSQL filters its list by TableName, so a one-item list gives a statement
            ' with only PROFILE_ID as key and ProfileName as column.
            CreateTable(MyDataSetList(0).UniqueID, ConstructSQL(ProfileList(0).TableName, ProfileList))
            ' Seeds PROFILE with a single row holding DefaultPROFILE; it has to run after the
            ' CREATE on the line above.
            ExecuteSql("INSERT INTO PROFILE (ProfileName) VALUES ('" & DefaultPROFILE & "')", MyDataSetList(0).UniqueID)
            ' STATS has a fixed layout that does not come from the XML, but it uses the same
            ' COUNTER primary-key form as the tables ConstructSQL builds.
            CreateTable(MyDataSetList(0).UniqueID, "Create Table STATS (STATS_ID COUNTER CONSTRAINT PrimaryKey PRIMARY KEY, MACHINE TEXT(100), AA Number, SEARCHCODE TEXT(50), DESCRIPTION TEXT(50), DEPARTMENT Number, PRICE SINGLE, SOLDQUANTITY Number, TOTALSALES SINGLE, DATESTAMP DateTime)")
            CreatedSuccesfully = True
        End If
    End Sub

    Public Sub New(X As XElement, Node As String)
        ' Only fills the record list from the given node; no database is checked or created and
        ' CreatedSuccesfully keeps its default.
        MyDataSetList = ReadXML(X, Node)
    End Sub

    ''' <summary>
    ''' Builds records for the single node named Node; command-level attributes are read once from
    ''' that node and copied into every record it produces.
    ''' </summary>
    Public Function ReadXML(X As XElement, Node As String) As List(Of MyDataSet)
        'here we will create a schema commands , subcommands and field data 
        'Commands must be unique in table level subcommand and command must be unique in a field level
        'when command and subcommand exist and are equal then they are the same 
        Dim UniqueCmd = X.Attributes.Select(Function(c) c.Value).First
        Dim XpathNode As String = Node
        ' Descendants(Node).Elements then Parent leads back to the node element itself; cmd is
        ' required, since .Value on a missing attribute throws NullReferenceException.
        Dim Cmd = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("cmd")).First.Value
        Dim CmdType = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("cmdt")).First.Value
        Dim CmdSub = ""
        Dim iFormat = ""
        ' The XAttribute is converted to String, which gives Nothing when cmdsub is absent; that
        ' Nothing is what the following test checks.
        Dim SubCmd As String = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("cmdsub")).Distinct.FirstOrDefault
        If SubCmd IsNot Nothing Then
            CmdSub = SubCmd
            ' Once cmdsub is present, iformat is required as well, because .Value is read without
            ' a null test.
            iFormat = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("iformat")).FirstOrDefault.Value
        End If

        ' raw is split on single spaces, so raw="A B" gives {"A","B"}; without the attribute
        ' RawCommand stays Nothing.
        Dim RawCommand =
            If(
                X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("raw")).First IsNot Nothing,
                X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("raw")).FirstOrDefault.Value.Split(" "),
                Nothing
            )

        ' True only for the exact value "t"; "T", "true" or a missing attribute all give False.
        Dim All =
            If(X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("all")).First IsNot Nothing,
            X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("all")).FirstOrDefault.Value = "t",
             False)

        ' The encoding attribute, when present, is stored in the inherited Encoding member;
        ' otherwise the application-wide frmMain.ENCODING is used.
        If Not IsNothing(X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("encoding")).Distinct.FirstOrDefault) Then
            Encoding = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("encoding")).Distinct.FirstOrDefault
        Else
            Encoding = frmMain.ENCODING
        End If
        ' Same exact-"t" rule as All.
        Dim AppendTailSlash As Boolean =
            If(
                X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("AppendTailSlash")).First IsNot Nothing,
                X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("AppendTailSlash")).FirstOrDefault.Value = "t",
                False
            )

        'here we have the nodes and the cmd
        Dim Tags = From d In X.Descendants(XpathNode).Elements Where d.Name <> "Cmd" Select d
        ' Child elements named Cmd are skipped; every other child becomes one or more records,
        ' chosen by the type that StringToTypes returns for its name and type attribute.
        For Each T In Tags
            Select Case StringToTypes(T.Name.LocalName, T.Attribute("type"))
                Case frmPLU.Types.FLAGS
                    ' Every descendant with attributes, at any depth, becomes its own BIT record
                    ' unless its parent is named Cmd.
                    Dim xFlags = T.Descendants() _
                        .Where(Function(d) d.Parent.Name <> "Cmd" And d.HasAttributes) _
                        .Select(Function(d) d)
                    For Each X1 In xFlags
                        'here we have the command bitflag and the name and value of the command
                        Dim r As New MyDataSet
                        r.UniqueID = UniqueCmd
                        r.TableName = XpathNode
                        r.Name = X1.Name.LocalName
                        ' cmd and cmdt are stored as space-split arrays, so cmd="10 20" gives
                        ' {"10","20"}.
                        r.Cmd = Cmd.ToString.Split(" ")
                        r.CmdType = CmdType.ToString.Split(" ")
                        r.Value = X1.Value
                        If X1.Attribute("default") IsNot Nothing Then
                            r.Default = X1.Attribute("default").Value
                        Else
                            r.Default = ""
                        End If

                        ' Names beginning with "null" in any case (for example NullBit) get an
                        ' empty caption; all others must carry a c attribute.
                        If X1.Name.LocalName.ToLower.StartsWith("null") Then
                            r.Caption = ""
                        Else
                            r.Caption = X1.Attribute("c").Value.ToString
                        End If
                        If X1.Attribute("hidden") IsNot Nothing Then
                            ' Only hidden="t" hides a flag, whereas the ENUMS and plain branches
                            ' hide a field when the attribute is merely present.
                            If X1.Attribute("hidden") = "t" Then
                                r.Hidden = True
                            Else
                                r.Hidden = False
                            End If
                        Else
                            r.Hidden = False
                        End If

                        r.Encoding = Encoding
                        ' Each flag is one fixed-length bit, however many flags the parent element
                        ' holds.
                        r.Types = frmPLU.Types.BIT
                        r.Length = 1
                        r.FixedLength = True
                        r.AutoIncrement = False

                        r.RawCommand = RawCommand
                        r.All = All
                        r.CmdSub = CmdSub
                        r.iFormat = iFormat
                        r.AppendTailSlash = AppendTailSlash
                        ' Flag records are appended without the RecordExists test used by the
                        ' ENUMS branch.
                        MyDataSetList.Add(r)

                    Next
                Case frmPLU.Types.ENUMS
                    ' Keeps the descendants whose parent's type is not "get"; a parent without a
                    ' type attribute makes .Value throw.
                    Dim xEnums = T.Descendants().
                        Select(Function(d) d).
                        Where(Function(d) d.Parent.Attribute("type").Value <> "get")
                    Dim Enum1 As New MyDataSet
                    Enum1.UniqueID = UniqueCmd
                    Enum1.TableName = XpathNode
                    ' For the direct children, Parent is T itself, so this reads T's own name
                    ' attribute; with no children the result is Nothing.
                    Enum1.Name = T.Elements.Select(Function(d) d.Parent.Attribute("name").Value).FirstOrDefault
                    Enum1.Value = Nothing
                    Enum1.Caption = T.Elements.Select(Function(d) d.Parent.Attribute("c").Value).FirstOrDefault
                    If T.Attribute("hidden") IsNot Nothing Then
                        Enum1.Hidden = True
                    Else
                        Enum1.Hidden = False
                    End If

                    Enum1.Types = frmPLU.Types.ENUMS
                    ' The ENUMS length is 2 here and 1 in the other overload, but ConstructSQL
                    ' ignores it and always writes an enum column as a 2-character string.
                    Enum1.Length = 2
                    Enum1.FixedLength = True

                    Enum1.RawCommand = RawCommand
                    Enum1.All = All

                    Enum1.Cmd = Cmd.ToString.Split(" ")
                    Enum1.CmdType = CmdType.ToString.Split(" ")

                    Dim EnumList As New List(Of Enums)

                    For Each XE1 In xEnums
                        ' Children named "null" are left out; a child such as <a c="Off">0</a>
                        ' becomes an entry with Name "Off" and Value "0".
                        If XE1.Name.LocalName.ToLower <> "null" Then
                            Dim Enum2 As New Enums
                            Enum2.Name = XE1.Attribute("c").Value
                            Enum2.Value = XE1.Value
                            EnumList.Add(Enum2)
                        End If
                    Next
                    ' Enum1 gets its own copy of the collected entries.
                    Enum1.Enums = New List(Of Enums)(EnumList)
                    Enum1.Encoding = Encoding
                    If T.Attribute("machineAligned") IsNot Nothing Then
                        ' Only machineAligned="t" sets the flag.
                        Enum1.MachineAligned = IIf(T.Attribute("machineAligned").Value = "t", True, False)
                    Else
                        Enum1.MachineAligned = False
                    End If
                    If T.Attribute("default") IsNot Nothing Then
                        Enum1.Default = T.Attribute("default").Value
                    Else
                        Enum1.Default = ""
                    End If
                    Enum1.CmdSub = CmdSub
                    Enum1.iFormat = iFormat
                    Enum1.AppendTailSlash = AppendTailSlash
                    ' The enum record is added only if RecordExists finds no match in
                    ' MyDataSetList.
                    If Not RecordExists(Enum1, MyDataSetList) Then
                        MyDataSetList.Add(Enum1)
                    End If
                Case Else
                    ' Plain fields need both c and length attributes; the length string is
                    ' converted to the Length property's type on assignment.
                    Dim r As New MyDataSet
                    r.UniqueID = UniqueCmd
                    r.TableName = XpathNode
                    r.Name = T.Name.LocalName
                    r.Cmd = Cmd.ToString.Split(" ")
                    r.CmdType = CmdType.ToString.Split(" ")
                    r.Value = T.Value
                    r.Caption = T.Attribute("c").Value
                    r.Types = StringToTypes(T.Name.LocalName, T.Attribute("type"))
                    r.Length = T.Attribute("length").Value
                    If T.Attribute("escchar") IsNot Nothing Then
                        r.EscapeCharacter = T.Attribute("escchar").Value
                    Else
                        r.EscapeCharacter = ""
                    End If
                    If T.Attribute("maxlength") IsNot Nothing Then
                        r.MaxLength = T.Attribute("maxlength").Value
                    Else
                        ' Here -1 stands for an absent maxlength, and the same goes for minlength
                        ' below; the other overload uses 0 for minlength instead.
                        r.MaxLength = -1
                    End If
                    If T.Attribute("default") IsNot Nothing Then
                        r.Default = T.Attribute("default").Value
                    Else
                        r.Default = ""
                    End If
                    If T.Attribute("fixed") IsNot Nothing Then
                        ' Val("1") = 1 gives True; any other value, such as "yes" (Val 0), gives
                        ' False.
                        r.FixedLength = Val(T.Attribute("fixed").Value) = 1
                    Else
                        r.FixedLength = False
                    End If
                    If T.Attribute("minlength") IsNot Nothing Then
                        r.MinimumLength = T.Attribute("minlength").Value
                    Else
                        r.MinimumLength = -1
                    End If
                    r.Encoding = Encoding
                    r.RawCommand = RawCommand
                    r.All = All
                    ' From here on, the mere presence of readonly, hidden, autoinc, exclude or
                    ' autofill turns the option on, whatever its value, even "f".
                    If T.Attribute("readonly") IsNot Nothing Then
                        r.ReadOnly = True
                    Else
                        r.ReadOnly = False
                    End If

                    If T.Attribute("hidden") IsNot Nothing Then
                        r.Hidden = True
                    Else
                        r.Hidden = False
                    End If

                    If T.Attribute("autoinc") IsNot Nothing Then
                        r.AutoIncrement = True
                    Else
                        r.AutoIncrement = False
                    End If
                    If T.Attribute("exclude") IsNot Nothing Then
                        r.Exclude = True
                    Else
                        r.Exclude = False
                    End If
                    If T.Attribute("autofill") IsNot Nothing Then
                        r.AutoFill = True
                    Else
                        r.AutoFill = False
                    End If
                    r.CmdSub = CmdSub
                    r.iFormat = iFormat
                    r.AppendTailSlash = AppendTailSlash
                    MyDataSetList.Add(r)
            End Select
        Next
        ' Returns the shared list, which also holds records from any earlier read.
        Return MyDataSetList
    End Function

    ''' <summary>
    ''' Reads every "db" node under the root into slimmer records: no Cmd, encoding, default, hidden
    ''' or raw data is set here.
    ''' </summary>
    Public Function ReadXML(X As XElement) As List(Of MyDataSet)
        'read all child nodes of Node , create sub nodes create sql and launch command
        Dim UniqueCmd = X.Attributes.Select(Function(c) c.Value).First
        'Via tags we construct tables ( Tag table , node fields )
        Dim xPath = From element As XElement In X.Elements().Elements() Where CType(element.Parent.Attribute("group"), String) = "db" Select element.Name.LocalName
        For Each XpathNode In xPath

            ' Each node is found again by name anywhere in the tree; only children whose type is
            ' not "get" become fields, and every child needs a type attribute or .Value throws.
            Dim Tags = X.Descendants(XpathNode).Elements.Select(Function(d) d).Where(Function(d) d.Attribute("type").Value <> "get")
            Dim CmdSub = ""
            Dim iFormat = ""
            Dim SubCmd As String = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("cmdsub")).Distinct.FirstOrDefault
            If SubCmd IsNot Nothing Then
                CmdSub = SubCmd
                iFormat = X.Descendants(XpathNode).Elements.Select(Function(e) e.Parent.Attribute("iformat")).FirstOrDefault.Value
            End If

            For Each T In Tags

                Select Case StringToTypes(T.Name.LocalName, T.Attribute("type"))
                    Case frmPLU.Types.FLAGS
                        Dim xFlag = T.Descendants().Select(Function(d) d).Where(Function(d) d.Parent.Attribute("type").Value <> "get")
                        For Each X1 As XElement In xFlag
                            'here we have the command bitflag and the name and value of the command
                            Dim r As New MyDataSet
                            r.UniqueID = UniqueCmd
                            r.TableName = XpathNode
                            r.Name = X1.Name.LocalName
                            r.Value = X1.Value

                            ' Only the exact name "null" (in any case) gets an empty caption,
                            ' while the node overload matches any name starting with "null".
                            If X1.Name.LocalName.ToLower = "null" Then
                                r.Caption = ""
                            Else
                                r.Caption = X1.Attribute("c").Value.ToString
                            End If
                            r.Types = frmPLU.Types.BIT
                            r.Length = 1
                            r.FixedLength = True
                            r.CmdSub = CmdSub
                            r.iFormat = iFormat
                            ' Every branch of this overload skips records that RecordExists
                            ' already finds in the list.
                            If Not RecordExists(r, MyDataSetList) Then
                                MyDataSetList.Add(r)
                            End If
                        Next
                    Case frmPLU.Types.ENUMS
                        Dim xEnums = T.Descendants().Select(Function(d) d).Where(Function(d) d.Parent.Attribute("type").Value <> "get")
                        Dim Enum1 As New MyDataSet
                        Enum1.UniqueID = UniqueCmd
                        Enum1.TableName = XpathNode
                        Enum1.Name = T.Elements.Select(Function(d) d.Parent.Attribute("name").Value).FirstOrDefault
                        Enum1.Value = Nothing
                        Enum1.Caption = T.Elements.Select(Function(d) d.Parent.Attribute("c").Value).FirstOrDefault
                        Enum1.Types = frmPLU.Types.ENUMS
                        ' Enum length 1 here; ConstructSQL still writes a 2-character string
                        ' column.
                        Enum1.Length = 1
                        Enum1.FixedLength = True

                        Dim EnumList As New List(Of Enums)

                        For Each XE1 In xEnums
                            If XE1.Name.LocalName.ToLower <> "null" Then
                                Dim Enum2 As New Enums
                                Enum2.Name = XE1.Attribute("c").Value
                                Enum2.Value = XE1.Value
                                EnumList.Add(Enum2)
                            End If
                        Next
                        Enum1.Enums = New List(Of Enums)(EnumList)
                        Enum1.CmdSub = CmdSub
                        Enum1.iFormat = iFormat
                        If Not RecordExists(Enum1, MyDataSetList) Then
                            MyDataSetList.Add(Enum1)
                        End If
                    Case Else
                        Dim r As New MyDataSet
                        r.UniqueID = UniqueCmd
                        r.TableName = XpathNode
                        r.Name = T.Name.LocalName
                        r.Value = T.Value
                        r.Caption = T.Attribute("c").Value
                        r.Types = StringToTypes(T.Name.LocalName, T.Attribute("type"))
                        r.Length = T.Attribute("length").Value
                        If T.Attribute("minlength") IsNot Nothing Then
                            r.MinimumLength = T.Attribute("minlength").Value
                        Else
                            ' Missing minlength defaults to 0 in this overload.
                            r.MinimumLength = 0
                        End If

                        ' In this overload FixedLength follows whether autofill is present, not
                        ' the fixed attribute.
                        If T.Attribute("autofill") IsNot Nothing Then
                            r.FixedLength = True
                        Else
                            r.FixedLength = False
                        End If
                        r.CmdSub = CmdSub
                        r.iFormat = iFormat
                        If Not RecordExists(r, MyDataSetList) Then
                            MyDataSetList.Add(r)
                        End If
                End Select
            Next
        Next
        Return MyDataSetList
    End Function

    ''' <summary>
    ''' Builds one CREATE TABLE statement from the records whose TableName matches, in list order.
    ''' </summary>
    Private Function ConstructSQL(TableName As String, DatasetList As List(Of MyDataSet)) As String
        'CREATE TABLE table_name (
        'column_name1 data_type(size),
        'column_name2 data_type(size),
        'column_name3 data_type(size),
        '....
        ');
        Dim F = From c In DatasetList Where c.TableName = TableName Select c.Name, [Type] = c.Types, c.Length
        Dim SQL = "Create Table " & TableName & " ("
        Dim Field As String = ""
        ' Every table starts with an auto-numbered key column named after the table, for example
        ' PLU_ID.
        SQL &= TableName & "_ID COUNTER CONSTRAINT PrimaryKey PRIMARY KEY, "
        ' All tables except PROFILE get a PROFILE_ID number column.
        If Not TableName = "PROFILE" Then
            SQL &= "PROFILE_ID Number, "
        End If
        For Each c In F
            ' Column names go through ReservedToNormal before they are placed in the statement.
            Field = ReservedToNormal(c.Name)
            Select Case c.Type
                Case frmPLU.Types.ENUMS 'use short to reduce table size
                    ' Enum columns always use STRING with size 2, whatever Length the record
                    ' holds.
                    SQL &= Field & " " & TypeToDbType(frmPLU.Types.STRING, 2) & ", "
                Case Else
                    SQL &= Field & " " & TypeToDbType(c.Type, c.Length) & ", "
            End Select
        Next
        ' Each column ends with ", ", and the key column guarantees at least one, so cutting the
        ' last two characters is always possible; "Create Table T (T_ID …, PROFILE_ID Number, "
        ' becomes "… PROFILE_ID Number)".
        SQL = SQL.Remove(SQL.Length - 2) & ")"
        Debug.WriteLine(SQL)
        Return SQL
    End Function

End Class
