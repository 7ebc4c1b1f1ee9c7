Imports Newtonsoft.Json

''' <summary>
''' One keyboard key with two levels. Each level holds a ButtonType code, and a label and
''' reprogramming flag derived from it. JSON uses the short names "n", "l1", "l2", "d1", "d2", "ap1"
''' and "ap2".
''' </summary>
Public Class KeyboardKey

	''' <summary>
	''' Holds the number as text and is written only by the Id setter, so it is either Nothing or
	''' the CStr of an Integer, such as "42" or "-3". The getter's CInt therefore only ever meets
	''' digits with an optional minus sign, or Nothing. Json.NET's default member handling leaves
	''' out private fields, so in JSON the number travels only through the public Id property, under
	''' its own name "Id", since that property has no short name.
	''' </summary>
	Private _id As String
#Disable Warning IDE1006 ' Naming Styles
	''' <summary>
	''' Unlike the other stored values, Id carries no JsonProperty attribute.
	''' </summary>
	Public Property Id As Integer
#Enable Warning IDE1006 ' Naming Styles
		Get
			' Id is kept as the text form of the number. Before it is set, _id is Nothing and CInt
			' returns 0.
			Return CInt(_id)
		End Get
		Set
			' Setting Id always replaces Name with "b" followed by the number, so Id = 7 gives
			' Name "b7". Any Name assigned before Id is lost.
			_id = CStr(Value)
			' Name is fixed here rather than worked out in a getter, so it stays as set until Id
			' is set again or Name is assigned directly. Id = 0 still gives "b0", and a negative
			' Id such as -3 gives "b-3", because CStr keeps the minus sign.
			Name = "b" & _id
		End Set
	End Property

	''' <summary>
	''' Name has its own plain setter. Json.NET by default sets members in the order the JSON lists
	''' them, so a stored "n" survives only if "Id" comes before it. An "Id" read after "n" runs the
	''' Id setter and replaces Name with "b" and the number.
	''' </summary>
	<JsonProperty("n")>
    Public Property Name As String
	''' <summary>
	''' Starts as ButtonType.NULL, so a key made with New and never given a Response reports the
	''' unassigned code on level 1. Json.NET writes an enum as its number unless a string converter
	''' is set up. Apart from JSON, only the Response setter here writes this code and the level 1
	''' label and flag together.
	''' </summary>
	<JsonProperty("l1")>
	Public Property Level1Code As ButtonType = ButtonType.NULL
	''' <summary>
	''' Level 2 comes from the fifth reply field, one place after level 1, and otherwise keeps the
	''' same rules: ButtonType.NULL until set, and no check that the number names a ButtonType
	''' member.
	''' </summary>
	<JsonProperty("l2")>
	Public Property Level2Code As ButtonType = ButtonType.NULL
	''' <summary>
	''' Nothing until the Response setter or JSON fills it. After the setter the value is never
	''' Nothing, because every branch of GetDescription, the fallback included, passes a literal
	''' string as the label.
	''' </summary>
	<JsonProperty("d1")>
	Public Property Description1 As String
	''' <summary>
	''' Comes from the same lookup as Description1, only for Level2Code. So two levels holding the
	''' same code end with equal labels; with both levels at ButtonType.DOT, both descriptions are
	''' ".".
	''' </summary>
	<JsonProperty("d2")>
	Public Property Description2 As String
	''' <summary>
	''' A Boolean starts False, so before the Response setter runs this reports level 1 as locked.
	''' Only the setter or a stored "ap1" changes it. After the setter it matches the lookup: False
	''' for ONE, True for FEED_PAPER.
	''' </summary>
	<JsonProperty("ap1")>
	Public Property AllowProgram1 As Boolean
	''' <summary>
	''' Follows the level 2 code in the same way as AllowProgram1 follows level 1. A level holding
	''' PAYMENTS_100 gets False here, while PAYMENTS_101 gets True.
	''' </summary>
	<JsonProperty("ap2")>
	Public Property AllowProgram2 As Boolean


    ''' <summary>
    ''' The attribute keeps the raw reply text out of JSON even under serializer settings that would
    ''' include private fields. So a saved key carries the parsed codes, labels and flags but not
    ''' the reply they came from.
    ''' </summary>
    <JsonIgnore>
	Private _response As String
    ''' <summary>
    ''' Response is never serialized, and deserialization never runs this setter. A KeyboardKey read
    ''' from JSON keeps l1, l2, d1, d2, ap1 and ap2 exactly as stored instead of re-deriving them.
    ''' </summary>
    <JsonIgnore>
    Public Property Response As String
		Get
            ' Returns the last string assigned, or Nothing if none was. It is never rebuilt from
            ' the codes. After Level1Code or Level2Code is set directly, or after the key is read
            ' from JSON, it may no longer describe them.
            Return _response
		End Get
        Set
            ' The raw string is stored before parsing. If parsing throws, Response already returns
            ' the new string while the codes keep older values. A throw on the second field leaves
            ' Level1Code updated and Level2Code unchanged.
            _response = Value

			' A Nothing response leaves both codes as they were (ButtonType.NULL on a new
			' instance). The lookups below still run and rewrite the descriptions from those
			' codes.
			If Value IsNot Nothing Then
                ' Fields are split on "/" and indexes 3 and 4 (the fourth and fifth fields) become
                ' the level 1 and level 2 codes. For "a/b/c/12/0" the codes become 12 and 0. A
                ' response with fewer than five fields throws IndexOutOfRangeException, and a
                ' non-numeric field makes CInt throw InvalidCastException.
                Level1Code = CType(CInt(Value.Split("/"c)(3)), ButtonType)
                ' CType does not check the number against ButtonType's members. A value with no
                ' member is stored as is, and GetDescription then falls through to its final
                ' "NULL" result.
                Level2Code = CType(CInt(Value.Split("/"c)(4)), ButtonType)
            End If
			If Description1 Is Nothing Then Description1 = ""
			If Description2 Is Nothing Then Description2 = ""

			' These lookups must follow the parsing above because they read the codes just set.
			' They overwrite both descriptions and both AllowProgram flags on every assignment,
			' including values that came from JSON.
			Dim level1Function As KeyFunction = GetDescription(Level1Code)
			' Each GetDescription call builds a new KeyFunction, so the two results are separate
			' objects even when both levels hold the same code. Neither object is kept once the
			' setter ends.
			Dim level2Function As KeyFunction = GetDescription(Level2Code)
			' Only the label and the flag are copied from each result. The GroupType is dropped,
			' so the key records no group; code that needs the group has to call GetDescription
			' again with the stored code.
			Description1 = level1Function.Description
			' A level left at ButtonType.NULL, as after a Nothing response on a new key, ends here
			' with an empty label and reprogramming allowed.
			AllowProgram1 = level1Function.AllowProgram
			' If the fifth reply field converts to DEPARTMENT_200, Description2 becomes "ΤΜΗΜΑ
			' 50", which is 200 minus 150, as the department cases below show.
			Description2 = level2Function.Description
			' AllowProgram2 comes from the same lookup as Description2, so once the setter returns
			' the level 2 label and flag describe the same code.
			AllowProgram2 = level2Function.AllowProgram
		End Set
	End Property

	''' <summary>
	''' Maps a code to its group, its label and whether it may be reprogrammed. It reads only its
	''' argument and changes no state, and the Response setter takes Description and AllowProgram
	''' from the result.
	''' </summary>
	Public Function GetDescription(bt As ButtonType) As KeyFunction
        ' bt is checked against each case in the order listed, and the first match returns. If two
        ' ButtonType members ever share one number, only the earlier case can be reached. The
        ' labels are fixed Greek or Latin text and no language setting is read, so a key shows the
        ' same label whatever language Ask's message boxes use.
        Select Case bt
            ' ButtonType.NULL is also the starting value of Level1Code and Level2Code, so every
            ' level that has not been set resolves here.
            Case ButtonType.NULL
                ' The unassigned code has an empty label but still counts as reprogrammable, so an
                ' empty level can be given a function.
                Return New KeyFunction(GroupType.None, bt, "", True)
            ' ZERO to NINE, ten cases in a row, each use the digit as a one-character label in
            ' group None. With the keys listed in the comment below, these make up 18 locked cases
            ' in the whole Select.
            Case ButtonType.ZERO
                ' The digits, KEY, CANCEL, MULTIPLY, DOT, DOUBLE_ZERO, RIGHT, LEFT and
                ' PAYMENTS_100 are the only entries with reprogramming off. Every other case,
                ' including the fallback, allows it.
                Return New KeyFunction(GroupType.None, bt, "0", False)
            Case ButtonType.ONE
                Return New KeyFunction(GroupType.None, bt, "1", False)
            Case ButtonType.TWO
                Return New KeyFunction(GroupType.None, bt, "2", False)
            Case ButtonType.THREE
                Return New KeyFunction(GroupType.None, bt, "3", False)
            Case ButtonType.FOUR
                Return New KeyFunction(GroupType.None, bt, "4", False)
            Case ButtonType.FIVE
                Return New KeyFunction(GroupType.None, bt, "5", False)
            Case ButtonType.SIX
                Return New KeyFunction(GroupType.None, bt, "6", False)
            Case ButtonType.SEVEN
                Return New KeyFunction(GroupType.None, bt, "7", False)
            Case ButtonType.EIGHT
                Return New KeyFunction(GroupType.None, bt, "8", False)
            Case ButtonType.NINE
                ' NINE ends the digit block. A digit's label can be read back to its key directly,
                ' since "0" to "9" each belong to one code only.
                Return New KeyFunction(GroupType.None, bt, "9", False)
            ' KEY is locked and in group None like the digits, though its label is a word, not a
            ' digit or a sign.
            Case ButtonType.KEY
                Return New KeyFunction(GroupType.None, bt, "ΚΛΕΙΔΙ", False)
            ' FEED_PAPER is the first Functions case. Every case in group Functions passes True,
            ' so any code that lands in that group can be given another function.
            Case ButtonType.FEED_PAPER
                Return New KeyFunction(GroupType.Functions, bt, "ΠΡΟΩΘΗΣΗ ΧΑΡΤΟΤΑΙΝΙΑΣ", True)
            Case ButtonType.SHOW_DATE_TIME_ON_LCD
                Return New KeyFunction(GroupType.Functions, bt, "ΕΜΦΑΝΙΣΗ ΗΜΕΡΟΜΗΝΙΑΣ ΣΤHN ΟΘΟΝΗ", True)
            Case ButtonType.OPEN_DRAWER
                Return New KeyFunction(GroupType.Functions, bt, "ΑΝΟΙΓΜΑ ΣΥΡΤΑΡΙΟΥ", True)
            ' CANCEL sits between two Functions codes but is in group None and locked, so
            ' filtering the results by group Functions leaves it out.
            Case ButtonType.CANCEL
                Return New KeyFunction(GroupType.None, bt, "ΑΚΥΡΩΣΗ", False)
            ' VOID and PREVIOUS_VOID are separate codes with separate labels, and both are
            ' reprogrammable Functions.
            Case ButtonType.VOID
                Return New KeyFunction(GroupType.Functions, bt, "ΑΜΕΣΗ ΔΙΟΡΘΩΣΗ", True)
            Case ButtonType.PREVIOUS_VOID
                Return New KeyFunction(GroupType.Functions, bt, "ΠΡΟΗΓ. ΔΙΟΡΘΩΣΗ", True)
            Case ButtonType.REFUND
                Return New KeyFunction(GroupType.Functions, bt, "ΑΛΛΑΓΗ", True)
            ' CANCEL_RECEIPT and PRINT_CANCEL_RECEIPT, further down, are separate codes with
            ' different labels. Both fall in Functions.
            Case ButtonType.CANCEL_RECEIPT
                Return New KeyFunction(GroupType.Functions, bt, "ΑΚΥΡΩΣΗ ΑΠΟΔΕΙΞΗΣ", True)
            ' CASH_IN and CASH_OUT are single codes. The special cash movements have their own
            ' codes, CODE_OF_SPECIAL_CASH_OUTS and SPECIAL_CASH_OUTS_310_329, with their own
            ' labels.
            Case ButtonType.CASH_IN
                Return New KeyFunction(GroupType.Functions, bt, "ΕΙΣΠΡΑΞΗ", True)
            Case ButtonType.CASH_OUT
                Return New KeyFunction(GroupType.Functions, bt, "ΑΝΑΛΗΨΗ", True)
            ' SUBTOTAL and SUBTOTAL_ON_LCD, further down, have different labels even though both
            ' labels begin with the same words.
            Case ButtonType.SUBTOTAL
                Return New KeyFunction(GroupType.Functions, bt, "ΜΕΡΙΚΟ ΣΥΝΟΛΟ", True)
            ' PLU_CODE, DEPARTMENT_CODE, DISCOUNT_MARKUP_CODE, PAYMENT_CODE, CLERK_CODE and
            ' CLIENT_CODE follow one another, each a reprogrammable Functions entry.
            ' DEPARTMENT_CODE is in Functions, not in Departments, where only the numbered
            ' DEPARTMENT_151 to DEPARTMENT_250 cases go.
            Case ButtonType.PLU_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔΙΚΟΣ ΕΙΔΟΥΣ", True)
            Case ButtonType.DEPARTMENT_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔΙΚΟΣ ΤΜΗΜΑΤΟΣ", True)
            Case ButtonType.DISCOUNT_MARKUP_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔ. ΕΚΠΤΩΣΗΣ / ΑΥΞΗΣΗΣ", True)
            ' PAYMENT_CODE is in Functions; group PaymentMethods holds only the PAYMENTS_100 to
            ' PAYMENTS_119 cases.
            Case ButtonType.PAYMENT_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔ. ΠΛΗΡΩΜΗΣ", True)
            Case ButtonType.CLERK_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔΙΚΟΣ ΧΕΙΡΙΣΤΗ", True)
            Case ButtonType.CLIENT_CODE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΩΔΙΚΟΣ ΠΕΛΑΤΗ", True)
            ' MULTIPLY returns a one-letter label in group None and is locked, like the digit keys
            ' it is used next to.
            Case ButtonType.MULTIPLY
                Return New KeyFunction(GroupType.None, bt, "Χ", False)
            Case ButtonType.DOT
                Return New KeyFunction(GroupType.None, bt, ".", False)
            ' DOUBLE_ZERO has the two-character label "00", unlike ZERO's "0". Both are locked, so
            ' neither level can be moved to another function by this table's rules.
            Case ButtonType.DOUBLE_ZERO
                Return New KeyFunction(GroupType.None, bt, "00", False)
            Case ButtonType.SHIFT
                ' SHIFT is in group None like the digit keys, but unlike them it may be
                ' reprogrammed.
                Return New KeyFunction(GroupType.None, bt, "ΕΠΙΠΕΔΟ ΛΕΙΤΟΥΡΓΙΑΣ", True)
            ' RIGHT and LEFT return the one-character labels ">" and "<". Both are locked and in
            ' group None.
            Case ButtonType.RIGHT
                Return New KeyFunction(GroupType.None, bt, ">", False)
            Case ButtonType.LEFT
                Return New KeyFunction(GroupType.None, bt, "<", False)
            ' RETURN_DEFAULT_VALUE, CLEAR_STRING and DELETE_CHARACTER are Functions and
            ' reprogrammable, unlike the locked RIGHT and LEFT listed just before them.
            Case ButtonType.RETURN_DEFAULT_VALUE
                Return New KeyFunction(GroupType.Functions, bt, "ΑΡΧΗ", True)
            Case ButtonType.CLEAR_STRING
                Return New KeyFunction(GroupType.Functions, bt, "ΚΑΘΑΡΙΣΜΟΣ", True)
            Case ButtonType.DELETE_CHARACTER
                Return New KeyFunction(GroupType.Functions, bt, "ΔΙΑΓΡΑΦΗ", True)
            Case ButtonType.CLEAR_ALL
                ' CLEAR_ALL, CFAFM, AFM and PRN_LAST_REC all share the label "NOT USED" in group
                ' None and stay reprogrammable. Their labels alone cannot tell them apart.
                Return New KeyFunction(GroupType.None, bt, "NOT USED", True)
            Case ButtonType.CFAFM
                Return New KeyFunction(GroupType.None, bt, "NOT USED", True)
            Case ButtonType.AFM
                Return New KeyFunction(GroupType.None, bt, "NOT USED", True)
            ' BATTERY_STATUS is a plain reprogrammable Functions entry, listed between the unused
            ' codes and the report codes.
            Case ButtonType.BATTERY_STATUS
                Return New KeyFunction(GroupType.Functions, bt, "ΚΑΤΑΣΤΑΣΗ ΜΠΑΤΑΡΙΑΣ", True)
            ' PRINT_DAILY_Z, PRINT_DAILY_X and PRINT_DEPARTMENT_STATISTICS are the only three
            ' cases in group Reports. REP_TABLES, further down, is filed under Functions even
            ' though its label also names a report.
            Case ButtonType.PRINT_DAILY_Z
                Return New KeyFunction(GroupType.Reports, bt, "ΕΚΔΟΣΗ Ζ", True)
            Case ButtonType.PRINT_DAILY_X
                Return New KeyFunction(GroupType.Reports, bt, "ΕΚΔΟΣΗ Χ", True)
            Case ButtonType.PRINT_DEPARTMENT_STATISTICS
                Return New KeyFunction(GroupType.Reports, bt, "ΑΝΑΦΟΡΑ ΤΜΗΜΑΤΩΝ", True)
            Case ButtonType.PAYBACK
                Return New KeyFunction(GroupType.Functions, bt, "ΑΛΛΑΓΗ ΓΛΩΣΣΑΣ", True)
            ' CHANGE_IN_LOWER_LETTERS is a reprogrammable Functions entry like the codes around
            ' it.
            Case ButtonType.CHANGE_IN_LOWER_LETTERS
                Return New KeyFunction(GroupType.Functions, bt, "ΕΝΑΛΛΑΓΗ ΚΕΦ./ΠΕΖΑ", True)
            ' SELECT_WEB_SERVICE is in Functions, not Link4All. Only WEB_SERVICES_90 to
            ' WEB_SERVICES_99 give group Link4All.
            Case ButtonType.SELECT_WEB_SERVICE
                Return New KeyFunction(GroupType.Functions, bt, "ΕΠΙΛΟΓΗ ΛΕΙΤΟΥΡΓΙΑΣ PORTAL", True)
            ' REP_TABLES is in Functions; compare the three Reports cases above.
            Case ButtonType.REP_TABLES
                Return New KeyFunction(GroupType.Functions, bt, "ΑΝΑΦΟΡΑ ΛΟΓΑΡΙΑΣΜΩΝ", True)
            Case ButtonType.ALLOW_INVOICES
                Return New KeyFunction(GroupType.Functions, bt, "ΕΚΔΟΣΗ ΠΑΡΑΣΤΑΣΤΙΚΟΥ", True)
            Case ButtonType.MULTI_FUNCTION_KEY
                Return New KeyFunction(GroupType.Functions, bt, "ΠΛΗΚΤΡΟ ΠΟΛΛΑΠΛΩΝ ΛΕΙΤ.", True)
            ' THREE_COMMENT_LINES_PRINT_ON_PAPER, THREE_COMMENT_LINES_END_OF_THE_RECEIPT and
            ' SIX_COMMENT_LINES_BEGINING_OF_THE_RECEIPT each get their own label. All three are
            ' reprogrammable Functions.
            Case ButtonType.THREE_COMMENT_LINES_PRINT_ON_PAPER
                Return New KeyFunction(GroupType.Functions, bt, "ΣΧΟΛΙΑ ΑΠΟΔΕΙΞΗΣ", True)
            Case ButtonType.THREE_COMMENT_LINES_END_OF_THE_RECEIPT
                Return New KeyFunction(GroupType.Functions, bt, "ΣΧΟΛΙΑ ΤΕΛΟΥΣ", True)
            Case ButtonType.SIX_COMMENT_LINES_BEGINING_OF_THE_RECEIPT
                Return New KeyFunction(GroupType.Functions, bt, "ΣΧΟΛΙΑ ΑΡΧΗΣ", True)
            ' SUBTOTAL_ON_LCD is a separate code from SUBTOTAL, with a longer label.
            Case ButtonType.SUBTOTAL_ON_LCD
                Return New KeyFunction(GroupType.Functions, bt, "ΜΕΡΙΚΟ ΣΥΝΟΛΟ ΣΤΗΝ ΟΘΟΝΗ", True)
            Case ButtonType.PRN_LAST_REC
                Return New KeyFunction(GroupType.None, bt, "NOT USED", True)
            ' SAVE_NEW_PLU, SELECT_PRICE, REQUEST_PRICE and UNLIMIT_SALE follow one another, each
            ' a reprogrammable Functions entry with its own label.
            Case ButtonType.SAVE_NEW_PLU
                Return New KeyFunction(GroupType.Functions, bt, "ΕΙΣΑΓΩΓΗ ΝΕΟΥ ΕΙΔΟΥΣ", True)
            Case ButtonType.SELECT_PRICE
                Return New KeyFunction(GroupType.Functions, bt, "ΕΠΙΛΟΓΗ ΤΙΜΗΣ", True)
            Case ButtonType.REQUEST_PRICE
                Return New KeyFunction(GroupType.Functions, bt, "ΕΛΕΓΧΟΣ ΤΙΜΗΣ", True)
            Case ButtonType.UNLIMIT_SALE
                Return New KeyFunction(GroupType.Functions, bt, "ΑΠΕΝΕΡΓ. ΟΡΙΩΝ ΠΩΛΗΣΗΣ", True)
            Case ButtonType.CITIZEN_CARD
                Return New KeyFunction(GroupType.Functions, bt, "ΚΑΡΤΑ ΠΟΛΙΤΗ", True)
            ' CLOSE_TABLE, KEY_OPEN_TABLE, TRANSFER_TABLE and RETURN_TO_TABLE are all in
            ' Functions. Group Table holds only the numbered TABLE_351 to TABLE_651 cases.
            Case ButtonType.CLOSE_TABLE
                Return New KeyFunction(GroupType.Functions, bt, "ΚΛΕΙΣΙΜΟ ΛΟΓΑΡΙΑΣΜΟΥ", True)
            ' CODE_OF_SPECIAL_CASH_OUTS and SPECIAL_CASH_OUTS_310_329, lower down, are both
            ' Functions but have different labels.
            Case ButtonType.CODE_OF_SPECIAL_CASH_OUTS
                Return New KeyFunction(GroupType.Functions, bt, "ΕΙΔΙΚΗ ΕΙΣΠΡΑΞΗ/ΑΝΑΛΗΨΗ", True)
            ' CLN_COUPON is in Functions, while COUPON, further down, is in DiscountMarkups, so
            ' the two coupon codes fall in different groups.
            Case ButtonType.CLN_COUPON
                Return New KeyFunction(GroupType.Functions, bt, "ΚΟΥΠΟΝΙ ΠΕΛΑΤΗ", True)
            Case ButtonType.ENG_REC
                Return New KeyFunction(GroupType.Functions, bt, "ΑΠΟΔ. ΣΤΑ ΑΓΓΛΙΚΑ", True)
            ' BLE_BARCODE gets a Latin label rather than a Greek one; the label does not repeat
            ' the member name.
            Case ButtonType.BLE_BARCODE
                Return New KeyFunction(GroupType.Functions, bt, "BLUE BOX", True)
            Case ButtonType.KEY_OPEN_TABLE
                Return New KeyFunction(GroupType.Functions, bt, "ΑΝΟΙΓΜΑ ΛΟΓΑΡΙΑΣΜΟΥ", True)
            ' COPY_OF_INVOICE and CANCEl_INVOICE are separate reprogrammable Functions with
            ' different labels.
            Case ButtonType.COPY_OF_INVOICE
                Return New KeyFunction(GroupType.Functions, bt, "ΑΝΤΙΓΡΑΦΟ ΤΙΜΟΛΟΓΙΟΥ", True)
            Case ButtonType.CANCEl_INVOICE
                Return New KeyFunction(GroupType.Functions, bt, "ΑΚΥΡΩΤΙΚΟ ΤΙΜΟΛΟΓΙΟ", True)
            Case ButtonType.TRANSFER_TABLE
                Return New KeyFunction(GroupType.Functions, bt, "ΜΕΤΑΦΟΡΑ ΤΡΑΠΕΖΙΟΥ", True)
            Case ButtonType.RETURN_TO_TABLE
                Return New KeyFunction(GroupType.Functions, bt, "ΕΠΙΣΤΡΟΦΗ ΣΕ ΤΡΑΠΕΖΙ", True)
            Case ButtonType.REC_SERVICES
                Return New KeyFunction(GroupType.Functions, bt, "ΑΠΟΔ. ΠΑΡ. ΥΠΗΡΕΣΙΩΝ", True)
            ' LINK_4_ALL_STATUS is in Functions, not Link4All, and its label is Latin text.
            Case ButtonType.LINK_4_ALL_STATUS
                Return New KeyFunction(GroupType.Functions, bt, "ECR CONNECT", True)
            Case ButtonType.SEND_PEND_INVOICES
                Return New KeyFunction(GroupType.Functions, bt, "ΑΠΟΣΤΟΛΗ ΕΚΡΜ. ΠΑΡΑΣΤΑΤΙΚΩΝ", True)
            ' PRINT_CANCEL_RECEIPT and PRINT_CREDIT_RECEIPT are in Functions, not Reports,
            ' although their names begin with PRINT_ like the three Reports codes.
            Case ButtonType.PRINT_CANCEL_RECEIPT
                Return New KeyFunction(GroupType.Functions, bt, "ΕΚΔΟΣΗ ΑΚΥΡΩΤΙΚΗΣ ΑΠΟΔΕΙΞΗΣ", True)
            Case ButtonType.PRINT_CREDIT_RECEIPT
                Return New KeyFunction(GroupType.Functions, bt, "ΕΚΔΟΣΗ ΠΙΣΤΩΤΙΚΗΣ ΑΠΟΔΕΙΞΗΣ", True)
            Case ButtonType.TICKET1
                ' TICKET1, TICKET2 and COUPON are filed under DiscountMarkups, not Functions,
                ' though they sit among the function codes.
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΙΣΗΤΗΡΙΟ 1", True)
            Case ButtonType.TICKET2
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΙΣΗΤΗΡΙΟ 2", True)
            ' COUPON is in DiscountMarkups with TICKET1 and TICKET2, while CLN_COUPON, above, is
            ' in Functions.
            Case ButtonType.COUPON
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΚΟΥΠΟΝΙ", True)
            Case ButtonType.WEB_SERVICES_90
                ' Link4All labels number from 1 using suffix − 89: WEB_SERVICES_90 is 1 and
                ' WEB_SERVICES_99 is 10.
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 1", True)
            Case ButtonType.WEB_SERVICES_91
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 2", True)
            Case ButtonType.WEB_SERVICES_92
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 3", True)
            Case ButtonType.WEB_SERVICES_93
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 4", True)
            Case ButtonType.WEB_SERVICES_94
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 5", True)
            ' By the rule above, WEB_SERVICES_95 gets label number 95 − 89 = 6.
            Case ButtonType.WEB_SERVICES_95
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 6", True)
            Case ButtonType.WEB_SERVICES_96
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 7", True)
            Case ButtonType.WEB_SERVICES_97
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 8", True)
            Case ButtonType.WEB_SERVICES_98
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 9", True)
            ' WEB_SERVICES_99 ends the Link4All block; group Link4All has exactly ten cases, 90 to
            ' 99.
            Case ButtonType.WEB_SERVICES_99
                Return New KeyFunction(GroupType.Link4All, bt, "ΛΕΙΤΟΥΡΓΙΑ Link4All 10", True)
            Case ButtonType.PAYMENTS_100
                ' PAYMENTS_100 is the only payment that cannot be reprogrammed. The rest are
                ' numbered suffix − 99: PAYMENTS_101 is 2 and PAYMENTS_119 is 20.
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΜΕΤΡΗΤΑ", False)
            ' PAYMENTS_101 is the first payment with a numbered label, 101 − 99 = 2. Label number
            ' 1 is never produced, because PAYMENTS_100 carries a named label instead.
            Case ButtonType.PAYMENTS_101
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 2", True)
            Case ButtonType.PAYMENTS_102
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 3", True)
            Case ButtonType.PAYMENTS_103
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 4", True)
            Case ButtonType.PAYMENTS_104
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 5", True)
            Case ButtonType.PAYMENTS_105
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 6", True)
            Case ButtonType.PAYMENTS_106
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 7", True)
            Case ButtonType.PAYMENTS_107
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 8", True)
            Case ButtonType.PAYMENTS_108
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 9", True)
            Case ButtonType.PAYMENTS_109
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 10", True)
            ' By the same rule PAYMENTS_110 gets 110 − 99 = 11.
            Case ButtonType.PAYMENTS_110
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 11", True)
            Case ButtonType.PAYMENTS_111
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 12", True)
            Case ButtonType.PAYMENTS_112
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 13", True)
            Case ButtonType.PAYMENTS_113
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 14", True)
            Case ButtonType.PAYMENTS_114
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 15", True)
            Case ButtonType.PAYMENTS_115
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 16", True)
            Case ButtonType.PAYMENTS_116
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 17", True)
            Case ButtonType.PAYMENTS_117
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 18", True)
            Case ButtonType.PAYMENTS_118
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 19", True)
            ' PAYMENTS_119 ends the block. PaymentMethods has 20 cases, 100 to 119, and only the
            ' first is locked.
            Case ButtonType.PAYMENTS_119
                Return New KeyFunction(GroupType.PaymentMethods, bt, "ΠΛΗΡΩΜΗ 20", True)
            Case ButtonType.DISCOUNT_MARKUPS_120
                ' The first four discount/markup codes have named labels. From
                ' DISCOUNT_MARKUPS_124 on, the label number is suffix − 119, so 124 is 5 and 129
                ' is 10.
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ ΑΞΙΑΣ", True)
            ' DISCOUNT_MARKUPS_121 to DISCOUNT_MARKUPS_123 keep named labels; numbering starts
            ' only at 124.
            Case ButtonType.DISCOUNT_MARKUPS_121
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ %", True)
            Case ButtonType.DISCOUNT_MARKUPS_122
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΑΥΞΗΣΗ ΑΞΙΑΣ", True)
            Case ButtonType.DISCOUNT_MARKUPS_123
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΑΥΞΗΣΗ %", True)
            ' DISCOUNT_MARKUPS_124 is the first numbered label, 124 − 119 = 5. Label numbers 1 to
            ' 4 are never produced, since 120 to 123 have names instead.
            Case ButtonType.DISCOUNT_MARKUPS_124
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 5", True)
            Case ButtonType.DISCOUNT_MARKUPS_125
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 6", True)
            ' DISCOUNT_MARKUPS_126 gives 126 − 119 = 7.
            Case ButtonType.DISCOUNT_MARKUPS_126
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 7", True)
            Case ButtonType.DISCOUNT_MARKUPS_127
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 8", True)
            Case ButtonType.DISCOUNT_MARKUPS_128
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 9", True)
            ' DISCOUNT_MARKUPS_129 ends the block. These ten cases, with TICKET1, TICKET2 and
            ' COUPON, make 13 cases in group DiscountMarkups.
            Case ButtonType.DISCOUNT_MARKUPS_129
                Return New KeyFunction(GroupType.DiscountMarkups, bt, "ΕΚΠΤΩΣΗ/ΑΥΞΗΣΗ 10", True)
            Case ButtonType.DEPARTMENT_151
                ' Department labels run from 1 to 100 for DEPARTMENT_151 to DEPARTMENT_250, using
                ' label = suffix − 150. For example, 175 gives 25.
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 1", True)
            Case ButtonType.DEPARTMENT_152
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 2", True)
            Case ButtonType.DEPARTMENT_153
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 3", True)
            Case ButtonType.DEPARTMENT_154
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 4", True)
            Case ButtonType.DEPARTMENT_155
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 5", True)
            Case ButtonType.DEPARTMENT_156
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 6", True)
            Case ButtonType.DEPARTMENT_157
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 7", True)
            Case ButtonType.DEPARTMENT_158
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 8", True)
            Case ButtonType.DEPARTMENT_159
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 9", True)
            ' DEPARTMENT_160 gives 160 − 150 = 10, the first two-digit department label.
            Case ButtonType.DEPARTMENT_160
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 10", True)
            Case ButtonType.DEPARTMENT_161
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 11", True)
            Case ButtonType.DEPARTMENT_162
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 12", True)
            Case ButtonType.DEPARTMENT_163
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 13", True)
            Case ButtonType.DEPARTMENT_164
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 14", True)
            Case ButtonType.DEPARTMENT_165
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 15", True)
            Case ButtonType.DEPARTMENT_166
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 16", True)
            Case ButtonType.DEPARTMENT_167
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 17", True)
            Case ButtonType.DEPARTMENT_168
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 18", True)
            Case ButtonType.DEPARTMENT_169
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 19", True)
            Case ButtonType.DEPARTMENT_170
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 20", True)
            Case ButtonType.DEPARTMENT_171
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 21", True)
            Case ButtonType.DEPARTMENT_172
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 22", True)
            Case ButtonType.DEPARTMENT_173
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 23", True)
            Case ButtonType.DEPARTMENT_174
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 24", True)
            Case ButtonType.DEPARTMENT_175
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 25", True)
            Case ButtonType.DEPARTMENT_176
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 26", True)
            Case ButtonType.DEPARTMENT_177
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 27", True)
            Case ButtonType.DEPARTMENT_178
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 28", True)
            Case ButtonType.DEPARTMENT_179
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 29", True)
            Case ButtonType.DEPARTMENT_180
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 30", True)
            Case ButtonType.DEPARTMENT_181
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 31", True)
            Case ButtonType.DEPARTMENT_182
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 32", True)
            Case ButtonType.DEPARTMENT_183
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 33", True)
            Case ButtonType.DEPARTMENT_184
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 34", True)
            Case ButtonType.DEPARTMENT_185
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 35", True)
            Case ButtonType.DEPARTMENT_186
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 36", True)
            Case ButtonType.DEPARTMENT_187
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 37", True)
            Case ButtonType.DEPARTMENT_188
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 38", True)
            Case ButtonType.DEPARTMENT_189
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 39", True)
            Case ButtonType.DEPARTMENT_190
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 40", True)
            Case ButtonType.DEPARTMENT_191
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 41", True)
            Case ButtonType.DEPARTMENT_192
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 42", True)
            Case ButtonType.DEPARTMENT_193
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 43", True)
            Case ButtonType.DEPARTMENT_194
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 44", True)
            Case ButtonType.DEPARTMENT_195
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 45", True)
            Case ButtonType.DEPARTMENT_196
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 46", True)
            Case ButtonType.DEPARTMENT_197
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 47", True)
            Case ButtonType.DEPARTMENT_198
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 48", True)
            Case ButtonType.DEPARTMENT_199
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 49", True)
            ' DEPARTMENT_200 gives 200 − 150 = 50.
            Case ButtonType.DEPARTMENT_200
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 50", True)
            Case ButtonType.DEPARTMENT_201
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 51", True)
            Case ButtonType.DEPARTMENT_202
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 52", True)
            Case ButtonType.DEPARTMENT_203
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 53", True)
            Case ButtonType.DEPARTMENT_204
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 54", True)
            Case ButtonType.DEPARTMENT_205
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 55", True)
            Case ButtonType.DEPARTMENT_206
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 56", True)
            Case ButtonType.DEPARTMENT_207
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 57", True)
            Case ButtonType.DEPARTMENT_208
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 58", True)
            Case ButtonType.DEPARTMENT_209
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 59", True)
            Case ButtonType.DEPARTMENT_210
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 60", True)
            Case ButtonType.DEPARTMENT_211
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 61", True)
            Case ButtonType.DEPARTMENT_212
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 62", True)
            Case ButtonType.DEPARTMENT_213
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 63", True)
            Case ButtonType.DEPARTMENT_214
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 64", True)
            Case ButtonType.DEPARTMENT_215
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 65", True)
            Case ButtonType.DEPARTMENT_216
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 66", True)
            Case ButtonType.DEPARTMENT_217
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 67", True)
            Case ButtonType.DEPARTMENT_218
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 68", True)
            Case ButtonType.DEPARTMENT_219
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 69", True)
            Case ButtonType.DEPARTMENT_220
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 70", True)
            Case ButtonType.DEPARTMENT_221
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 71", True)
            Case ButtonType.DEPARTMENT_222
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 72", True)
            Case ButtonType.DEPARTMENT_223
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 73", True)
            Case ButtonType.DEPARTMENT_224
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 74", True)
            Case ButtonType.DEPARTMENT_225
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 75", True)
            Case ButtonType.DEPARTMENT_226
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 76", True)
            Case ButtonType.DEPARTMENT_227
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 77", True)
            Case ButtonType.DEPARTMENT_228
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 78", True)
            Case ButtonType.DEPARTMENT_229
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 79", True)
            Case ButtonType.DEPARTMENT_230
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 80", True)
            Case ButtonType.DEPARTMENT_231
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 81", True)
            Case ButtonType.DEPARTMENT_232
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 82", True)
            Case ButtonType.DEPARTMENT_233
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 83", True)
            Case ButtonType.DEPARTMENT_234
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 84", True)
            Case ButtonType.DEPARTMENT_235
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 85", True)
            Case ButtonType.DEPARTMENT_236
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 86", True)
            Case ButtonType.DEPARTMENT_237
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 87", True)
            Case ButtonType.DEPARTMENT_238
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 88", True)
            Case ButtonType.DEPARTMENT_239
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 89", True)
            Case ButtonType.DEPARTMENT_240
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 90", True)
            Case ButtonType.DEPARTMENT_241
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 91", True)
            Case ButtonType.DEPARTMENT_242
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 92", True)
            Case ButtonType.DEPARTMENT_243
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 93", True)
            Case ButtonType.DEPARTMENT_244
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 94", True)
            Case ButtonType.DEPARTMENT_245
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 95", True)
            Case ButtonType.DEPARTMENT_246
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 96", True)
            Case ButtonType.DEPARTMENT_247
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 97", True)
            Case ButtonType.DEPARTMENT_248
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 98", True)
            Case ButtonType.DEPARTMENT_249
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 99", True)
            ' DEPARTMENT_250 gives 250 − 150 = 100, the last department and the only three-digit
            ' department label. Group Departments has exactly 100 cases.
            Case ButtonType.DEPARTMENT_250
                Return New KeyFunction(GroupType.Departments, bt, "ΤΜΗΜΑ 100", True)
            ' SPECIAL_CASH_OUTS_310_329 is one member, so it gets one label in Functions. Unlike
            ' departments or tables, no per-number labels are made for the range its name gives.
            Case ButtonType.SPECIAL_CASH_OUTS_310_329
                Return New KeyFunction(GroupType.Functions, bt, "ΕΙΔΙΚΕΣ ΕΙΣΑΠΡ./ΑΝΑΛΗΨΕΙΣ", True)
            ' PLUS_2001 is the only case in group Plus, and its label carries no number.
            Case ButtonType.PLUS_2001
                Return New KeyFunction(GroupType.Plus, bt, "ΕΙΔΗ", True)
            Case ButtonType.TABLE_351
                ' Table labels run from 1 to 301 for TABLE_351 to TABLE_651, using label = suffix
                ' − 350. For example, 500 gives 150.
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 1", True)
            Case ButtonType.TABLE_352
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 2", True)
            Case ButtonType.TABLE_353
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 3", True)
            Case ButtonType.TABLE_354
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 4", True)
            Case ButtonType.TABLE_355
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 5", True)
            Case ButtonType.TABLE_356
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 6", True)
            Case ButtonType.TABLE_357
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 7", True)
            Case ButtonType.TABLE_358
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 8", True)
            Case ButtonType.TABLE_359
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 9", True)
            ' TABLE_360 gives 360 − 350 = 10, the first two-digit table label.
            Case ButtonType.TABLE_360
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 10", True)
            Case ButtonType.TABLE_361
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 11", True)
            Case ButtonType.TABLE_362
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 12", True)
            Case ButtonType.TABLE_363
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 13", True)
            Case ButtonType.TABLE_364
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 14", True)
            Case ButtonType.TABLE_365
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 15", True)
            Case ButtonType.TABLE_366
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 16", True)
            Case ButtonType.TABLE_367
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 17", True)
            Case ButtonType.TABLE_368
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 18", True)
            Case ButtonType.TABLE_369
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 19", True)
            Case ButtonType.TABLE_370
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 20", True)
            Case ButtonType.TABLE_371
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 21", True)
            Case ButtonType.TABLE_372
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 22", True)
            Case ButtonType.TABLE_373
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 23", True)
            Case ButtonType.TABLE_374
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 24", True)
            Case ButtonType.TABLE_375
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 25", True)
            Case ButtonType.TABLE_376
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 26", True)
            Case ButtonType.TABLE_377
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 27", True)
            Case ButtonType.TABLE_378
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 28", True)
            Case ButtonType.TABLE_379
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 29", True)
            Case ButtonType.TABLE_380
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 30", True)
            Case ButtonType.TABLE_381
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 31", True)
            Case ButtonType.TABLE_382
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 32", True)
            Case ButtonType.TABLE_383
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 33", True)
            Case ButtonType.TABLE_384
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 34", True)
            Case ButtonType.TABLE_385
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 35", True)
            Case ButtonType.TABLE_386
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 36", True)
            Case ButtonType.TABLE_387
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 37", True)
            Case ButtonType.TABLE_388
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 38", True)
            Case ButtonType.TABLE_389
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 39", True)
            Case ButtonType.TABLE_390
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 40", True)
            Case ButtonType.TABLE_391
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 41", True)
            Case ButtonType.TABLE_392
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 42", True)
            Case ButtonType.TABLE_393
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 43", True)
            Case ButtonType.TABLE_394
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 44", True)
            Case ButtonType.TABLE_395
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 45", True)
            Case ButtonType.TABLE_396
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 46", True)
            Case ButtonType.TABLE_397
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 47", True)
            Case ButtonType.TABLE_398
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 48", True)
            Case ButtonType.TABLE_399
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 49", True)
            Case ButtonType.TABLE_400
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 50", True)
            Case ButtonType.TABLE_401
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 51", True)
            Case ButtonType.TABLE_402
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 52", True)
            Case ButtonType.TABLE_403
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 53", True)
            Case ButtonType.TABLE_404
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 54", True)
            Case ButtonType.TABLE_405
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 55", True)
            Case ButtonType.TABLE_406
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 56", True)
            Case ButtonType.TABLE_407
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 57", True)
            Case ButtonType.TABLE_408
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 58", True)
            Case ButtonType.TABLE_409
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 59", True)
            Case ButtonType.TABLE_410
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 60", True)
            Case ButtonType.TABLE_411
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 61", True)
            Case ButtonType.TABLE_412
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 62", True)
            Case ButtonType.TABLE_413
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 63", True)
            Case ButtonType.TABLE_414
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 64", True)
            Case ButtonType.TABLE_415
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 65", True)
            Case ButtonType.TABLE_416
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 66", True)
            Case ButtonType.TABLE_417
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 67", True)
            Case ButtonType.TABLE_418
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 68", True)
            Case ButtonType.TABLE_419
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 69", True)
            Case ButtonType.TABLE_420
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 70", True)
            Case ButtonType.TABLE_421
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 71", True)
            Case ButtonType.TABLE_422
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 72", True)
            Case ButtonType.TABLE_423
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 73", True)
            Case ButtonType.TABLE_424
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 74", True)
            Case ButtonType.TABLE_425
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 75", True)
            Case ButtonType.TABLE_426
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 76", True)
            Case ButtonType.TABLE_427
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 77", True)
            Case ButtonType.TABLE_428
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 78", True)
            Case ButtonType.TABLE_429
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 79", True)
            Case ButtonType.TABLE_430
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 80", True)
            Case ButtonType.TABLE_431
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 81", True)
            Case ButtonType.TABLE_432
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 82", True)
            Case ButtonType.TABLE_433
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 83", True)
            Case ButtonType.TABLE_434
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 84", True)
            Case ButtonType.TABLE_435
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 85", True)
            Case ButtonType.TABLE_436
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 86", True)
            Case ButtonType.TABLE_437
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 87", True)
            Case ButtonType.TABLE_438
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 88", True)
            Case ButtonType.TABLE_439
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 89", True)
            Case ButtonType.TABLE_440
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 90", True)
            Case ButtonType.TABLE_441
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 91", True)
            Case ButtonType.TABLE_442
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 92", True)
            Case ButtonType.TABLE_443
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 93", True)
            Case ButtonType.TABLE_444
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 94", True)
            Case ButtonType.TABLE_445
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 95", True)
            Case ButtonType.TABLE_446
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 96", True)
            Case ButtonType.TABLE_447
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 97", True)
            Case ButtonType.TABLE_448
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 98", True)
            Case ButtonType.TABLE_449
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 99", True)
            Case ButtonType.TABLE_450
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 100", True)
            ' TABLE_451 gives 451 − 350 = 101, the first three-digit table label.
            Case ButtonType.TABLE_451
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 101", True)
            Case ButtonType.TABLE_452
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 102", True)
            Case ButtonType.TABLE_453
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 103", True)
            Case ButtonType.TABLE_454
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 104", True)
            Case ButtonType.TABLE_455
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 105", True)
            Case ButtonType.TABLE_456
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 106", True)
            Case ButtonType.TABLE_457
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 107", True)
            Case ButtonType.TABLE_458
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 108", True)
            Case ButtonType.TABLE_459
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 109", True)
            Case ButtonType.TABLE_460
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 110", True)
            Case ButtonType.TABLE_461
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 111", True)
            Case ButtonType.TABLE_462
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 112", True)
            Case ButtonType.TABLE_463
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 113", True)
            Case ButtonType.TABLE_464
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 114", True)
            Case ButtonType.TABLE_465
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 115", True)
            Case ButtonType.TABLE_466
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 116", True)
            Case ButtonType.TABLE_467
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 117", True)
            Case ButtonType.TABLE_468
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 118", True)
            Case ButtonType.TABLE_469
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 119", True)
            Case ButtonType.TABLE_470
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 120", True)
            Case ButtonType.TABLE_471
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 121", True)
            Case ButtonType.TABLE_472
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 122", True)
            Case ButtonType.TABLE_473
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 123", True)
            Case ButtonType.TABLE_474
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 124", True)
            Case ButtonType.TABLE_475
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 125", True)
            Case ButtonType.TABLE_476
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 126", True)
            Case ButtonType.TABLE_477
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 127", True)
            Case ButtonType.TABLE_478
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 128", True)
            Case ButtonType.TABLE_479
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 129", True)
            Case ButtonType.TABLE_480
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 130", True)
            Case ButtonType.TABLE_481
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 131", True)
            Case ButtonType.TABLE_482
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 132", True)
            Case ButtonType.TABLE_483
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 133", True)
            Case ButtonType.TABLE_484
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 134", True)
            Case ButtonType.TABLE_485
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 135", True)
            Case ButtonType.TABLE_486
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 136", True)
            Case ButtonType.TABLE_487
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 137", True)
            Case ButtonType.TABLE_488
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 138", True)
            Case ButtonType.TABLE_489
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 139", True)
            Case ButtonType.TABLE_490
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 140", True)
            Case ButtonType.TABLE_491
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 141", True)
            Case ButtonType.TABLE_492
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 142", True)
            Case ButtonType.TABLE_493
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 143", True)
            Case ButtonType.TABLE_494
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 144", True)
            Case ButtonType.TABLE_495
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 145", True)
            Case ButtonType.TABLE_496
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 146", True)
            Case ButtonType.TABLE_497
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 147", True)
            Case ButtonType.TABLE_498
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 148", True)
            Case ButtonType.TABLE_499
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 149", True)
            Case ButtonType.TABLE_500
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 150", True)
            Case ButtonType.TABLE_501
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 151", True)
            Case ButtonType.TABLE_502
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 152", True)
            Case ButtonType.TABLE_503
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 153", True)
            Case ButtonType.TABLE_504
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 154", True)
            Case ButtonType.TABLE_505
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 155", True)
            Case ButtonType.TABLE_506
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 156", True)
            Case ButtonType.TABLE_507
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 157", True)
            Case ButtonType.TABLE_508
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 158", True)
            Case ButtonType.TABLE_509
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 159", True)
            Case ButtonType.TABLE_510
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 160", True)
            Case ButtonType.TABLE_511
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 161", True)
            Case ButtonType.TABLE_512
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 162", True)
            Case ButtonType.TABLE_513
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 163", True)
            Case ButtonType.TABLE_514
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 164", True)
            Case ButtonType.TABLE_515
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 165", True)
            Case ButtonType.TABLE_516
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 166", True)
            Case ButtonType.TABLE_517
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 167", True)
            Case ButtonType.TABLE_518
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 168", True)
            Case ButtonType.TABLE_519
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 169", True)
            Case ButtonType.TABLE_520
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 170", True)
            Case ButtonType.TABLE_521
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 171", True)
            Case ButtonType.TABLE_522
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 172", True)
            Case ButtonType.TABLE_523
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 173", True)
            Case ButtonType.TABLE_524
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 174", True)
            Case ButtonType.TABLE_525
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 175", True)
            Case ButtonType.TABLE_526
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 176", True)
            Case ButtonType.TABLE_527
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 177", True)
            Case ButtonType.TABLE_528
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 178", True)
            Case ButtonType.TABLE_529
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 179", True)
            Case ButtonType.TABLE_530
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 180", True)
            Case ButtonType.TABLE_531
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 181", True)
            Case ButtonType.TABLE_532
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 182", True)
            Case ButtonType.TABLE_533
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 183", True)
            Case ButtonType.TABLE_534
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 184", True)
            Case ButtonType.TABLE_535
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 185", True)
            Case ButtonType.TABLE_536
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 186", True)
            Case ButtonType.TABLE_537
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 187", True)
            Case ButtonType.TABLE_538
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 188", True)
            Case ButtonType.TABLE_539
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 189", True)
            Case ButtonType.TABLE_540
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 190", True)
            Case ButtonType.TABLE_541
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 191", True)
            Case ButtonType.TABLE_542
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 192", True)
            Case ButtonType.TABLE_543
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 193", True)
            Case ButtonType.TABLE_544
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 194", True)
            Case ButtonType.TABLE_545
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 195", True)
            Case ButtonType.TABLE_546
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 196", True)
            Case ButtonType.TABLE_547
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 197", True)
            Case ButtonType.TABLE_548
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 198", True)
            Case ButtonType.TABLE_549
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 199", True)
            ' TABLE_550 gives 550 − 350 = 200.
            Case ButtonType.TABLE_550
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 200", True)
            Case ButtonType.TABLE_551
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 201", True)
            Case ButtonType.TABLE_552
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 202", True)
            Case ButtonType.TABLE_553
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 203", True)
            Case ButtonType.TABLE_554
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 204", True)
            Case ButtonType.TABLE_555
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 205", True)
            Case ButtonType.TABLE_556
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 206", True)
            Case ButtonType.TABLE_557
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 207", True)
            Case ButtonType.TABLE_558
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 208", True)
            Case ButtonType.TABLE_559
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 209", True)
            Case ButtonType.TABLE_560
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 210", True)
            Case ButtonType.TABLE_561
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 211", True)
            Case ButtonType.TABLE_562
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 212", True)
            Case ButtonType.TABLE_563
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 213", True)
            Case ButtonType.TABLE_564
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 214", True)
            Case ButtonType.TABLE_565
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 215", True)
            Case ButtonType.TABLE_566
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 216", True)
            Case ButtonType.TABLE_567
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 217", True)
            Case ButtonType.TABLE_568
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 218", True)
            Case ButtonType.TABLE_569
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 219", True)
            Case ButtonType.TABLE_570
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 220", True)
            Case ButtonType.TABLE_571
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 221", True)
            Case ButtonType.TABLE_572
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 222", True)
            Case ButtonType.TABLE_573
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 223", True)
            Case ButtonType.TABLE_574
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 224", True)
            Case ButtonType.TABLE_575
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 225", True)
            Case ButtonType.TABLE_576
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 226", True)
            Case ButtonType.TABLE_577
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 227", True)
            Case ButtonType.TABLE_578
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 228", True)
            Case ButtonType.TABLE_579
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 229", True)
            Case ButtonType.TABLE_580
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 230", True)
            Case ButtonType.TABLE_581
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 231", True)
            Case ButtonType.TABLE_582
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 232", True)
            Case ButtonType.TABLE_583
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 233", True)
            Case ButtonType.TABLE_584
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 234", True)
            Case ButtonType.TABLE_585
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 235", True)
            Case ButtonType.TABLE_586
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 236", True)
            Case ButtonType.TABLE_587
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 237", True)
            Case ButtonType.TABLE_588
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 238", True)
            Case ButtonType.TABLE_589
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 239", True)
            Case ButtonType.TABLE_590
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 240", True)
            Case ButtonType.TABLE_591
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 241", True)
            Case ButtonType.TABLE_592
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 242", True)
            Case ButtonType.TABLE_593
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 243", True)
            Case ButtonType.TABLE_594
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 244", True)
            Case ButtonType.TABLE_595
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 245", True)
            Case ButtonType.TABLE_596
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 246", True)
            Case ButtonType.TABLE_597
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 247", True)
            Case ButtonType.TABLE_598
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 248", True)
            Case ButtonType.TABLE_599
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 249", True)
            Case ButtonType.TABLE_600
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 250", True)
            Case ButtonType.TABLE_601
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 251", True)
            Case ButtonType.TABLE_602
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 252", True)
            Case ButtonType.TABLE_603
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 253", True)
            Case ButtonType.TABLE_604
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 254", True)
            Case ButtonType.TABLE_605
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 255", True)
            Case ButtonType.TABLE_606
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 256", True)
            Case ButtonType.TABLE_607
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 257", True)
            Case ButtonType.TABLE_608
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 258", True)
            Case ButtonType.TABLE_609
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 259", True)
            Case ButtonType.TABLE_610
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 260", True)
            Case ButtonType.TABLE_611
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 261", True)
            Case ButtonType.TABLE_612
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 262", True)
            Case ButtonType.TABLE_613
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 263", True)
            Case ButtonType.TABLE_614
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 264", True)
            Case ButtonType.TABLE_615
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 265", True)
            Case ButtonType.TABLE_616
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 266", True)
            Case ButtonType.TABLE_617
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 267", True)
            Case ButtonType.TABLE_618
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 268", True)
            Case ButtonType.TABLE_619
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 269", True)
            Case ButtonType.TABLE_620
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 270", True)
            Case ButtonType.TABLE_621
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 271", True)
            Case ButtonType.TABLE_622
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 272", True)
            Case ButtonType.TABLE_623
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 273", True)
            Case ButtonType.TABLE_624
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 274", True)
            Case ButtonType.TABLE_625
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 275", True)
            Case ButtonType.TABLE_626
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 276", True)
            Case ButtonType.TABLE_627
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 277", True)
            Case ButtonType.TABLE_628
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 278", True)
            Case ButtonType.TABLE_629
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 279", True)
            Case ButtonType.TABLE_630
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 280", True)
            Case ButtonType.TABLE_631
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 281", True)
            Case ButtonType.TABLE_632
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 282", True)
            Case ButtonType.TABLE_633
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 283", True)
            Case ButtonType.TABLE_634
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 284", True)
            Case ButtonType.TABLE_635
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 285", True)
            Case ButtonType.TABLE_636
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 286", True)
            Case ButtonType.TABLE_637
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 287", True)
            Case ButtonType.TABLE_638
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 288", True)
            Case ButtonType.TABLE_639
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 289", True)
            Case ButtonType.TABLE_640
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 290", True)
            Case ButtonType.TABLE_641
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 291", True)
            Case ButtonType.TABLE_642
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 292", True)
            Case ButtonType.TABLE_643
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 293", True)
            Case ButtonType.TABLE_644
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 294", True)
            Case ButtonType.TABLE_645
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 295", True)
            Case ButtonType.TABLE_646
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 296", True)
            Case ButtonType.TABLE_647
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 297", True)
            Case ButtonType.TABLE_648
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 298", True)
            Case ButtonType.TABLE_649
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 299", True)
            Case ButtonType.TABLE_650
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 300", True)
            ' TABLE_651 gives 651 − 350 = 301, the last table. Group Table has exactly 301 cases,
            ' counting both ends.
            Case ButtonType.TABLE_651
                Return New KeyFunction(GroupType.Table, bt, "ΤΡΑΠΕΖΙ 301", True)
            ' WAITER is the only case in group Waiter and the last listed case; any code not
            ' matched above or here reaches the fallback return.
            Case ButtonType.WAITER
                Return New KeyFunction(GroupType.Waiter, bt, "ΣΕΡΒΙΤΟΡΟΣ", True)
        End Select

		' Every code without a case ends here, including an integer cast to ButtonType that names
		' no member. It gets group None, the label "NULL", and reprogramming allowed. This differs
		' from ButtonType.NULL itself, whose label is empty.
		Return New KeyFunction(GroupType.None, bt, "NULL", True)
	End Function
End Class
