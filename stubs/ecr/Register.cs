// A stand-in for the cash register device: the register's state and its answer to each command.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace EcrStandIn
{
    /// <summary>Error codes; their texts are in the device XML's ErrorCodes group.</summary>
    public static class Err
    {
        public const int Ok = 0;
        public const int UnknownCommand = 1;
        public const int FieldCount = 2;
        public const int InvalidValue = 3;
        public const int OutOfRange = 4;
        public const int TextTooLong = 5;
        public const int InvalidFunction = 6;
        public const int InvalidClockKey = 7;
        public const int TitleLimit = 8;
        public const int InvalidImage = 9;
        public const int EftposNotSet = 10;
        public const int TaxLinkNotSet = 11;
        public const int InvalidAfm = 108;
        public const int InvalidKey = 125;
    }

    public class FieldDef
    {
        public string Name;
        public string Type;          // integer, string, amount, quantity, percent, rate, bit, enums, flags, date6, date8, time, datetime
        public int Length;
        public string Default = "";
        public List<string> EnumValues = new List<string>();
        public int FlagMax;
    }

    public class TableDef
    {
        public string Name;
        public string ReadCmd;
        public string WriteCmd;
        public int Max;
        public List<FieldDef> Fields = new List<FieldDef>();
        public Dictionary<int, string[]> Records = new Dictionary<int, string[]>();

        public string[] EmptyRecord(int no)
        {
            var r = new string[Fields.Count];
            for (int i = 0; i < Fields.Count; i++) r[i] = Fields[i].Default;
            r[0] = no.ToString(CultureInfo.InvariantCulture);
            return r;
        }

        public string[] Get(int no) => Records.TryGetValue(no, out var r) ? r : EmptyRecord(no);

        public int FieldIndex(string name) => Fields.FindIndex(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class Bitmap
    {
        public int Width, Height;
        public string[] Rows;
        public int Position = -1;
        public int RowsReceived => Rows?.Count(r => r != null) ?? 0;
    }

    public class Options
    {
        public int Keys = 30;
        public bool Old;
        public string XmlPath;
        public string RegNo = "12345678";
        public string EcrNo = "1";
        public string Letters = "DNF";
        public string Model = "NOVA II";
        public string Firmware = "1.05";
        public int TitleLimit = 100;
        public bool Quiet;
    }

    /// <summary>One register. Handle() takes a request text and gives the reply payload without
    /// its check digits; it is called under a lock, one request at a time.</summary>
    public class Register
    {
        readonly Options opt;
        public readonly object Sync = new object();

        // keys: code per key per level (index 0 unused)
        int[] level1, level2;
        int totalPlus = 200, totalDepartments = 20, totalPayments = 8, totalClerks = 10, totalDiscounts = 5;
        const int HeaderLines = 6, Categories = 4;

        public readonly List<TableDef> Tables = new List<TableDef>();
        readonly Dictionary<string, TableDef> byRead = new Dictionary<string, TableDef>();
        readonly Dictionary<string, TableDef> byWrite = new Dictionary<string, TableDef>();

        // settings
        string afm = "094014201";
        readonly Dictionary<int, string> sRecord = new Dictionary<int, string>();   // S fields by position
        string taxEnable = "0", taxLink = "", taxPort = "", taxKey = "", taxQr = "";
        public string LastClockKey = "";
        int titleChanges;
        readonly string[] header = new string[HeaderLines + 1];
        int pendingDayFiles = 2, sentDayFiles;

        // images
        string imgRowCmd = "b", imgPosCmd = "m";
        int imgSlots = 2;
        readonly List<(int w, int h)> imgSizes = new List<(int, int)>();
        public readonly Dictionary<int, Bitmap> Bitmaps = new Dictionary<int, Bitmap>();
        string statsCmd = "x";

        // EFTPOS, issuer, web services: generic records
        public readonly Dictionary<int, string[]> Eft = new Dictionary<int, string[]>();
        static readonly string[] EftDefault = { "", "", "0", "30", "0", "0", "0", "0", "0", "0", "0" };
        string[] issuer = { "", "", "", "", "", "", "" };
        readonly Dictionary<int, string> web = new Dictionary<int, string>();
        const int WebServices = 4;

        public Register(Options o)
        {
            opt = o;
            LoadXml(o.XmlPath);
            BuildKeys(o.Keys);
            Seed();
            for (int i = 1; i <= HeaderLines; i++) header[i] = i == 1 ? "SHOP" : "";
        }

        // ---------------------------------------------------------------- device XML
        void LoadXml(string path)
        {
            var x = XElement.Load(path);
            var info = x.Element("DeviceInfo");
            if (info != null)
            {
                totalPlus = IntOf(info.Element("MaxPlus"), totalPlus);
                totalPayments = IntOf(info.Element("MaxPaymentTypes"), totalPayments);
                totalDiscounts = IntOf(info.Element("MaxDiscountsMarkups"), totalDiscounts);
            }
            foreach (var g in x.Elements().Where(e => (string)e.Attribute("group") == "db"))
                foreach (var t in g.Elements())
                {
                    var cmd = ((string)t.Attribute("cmd") ?? "").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                    if (cmd.Length < 2) continue;
                    var td = new TableDef { Name = t.Name.LocalName, ReadCmd = cmd[0], WriteCmd = cmd[1], Max = IntOf(t.Attribute("max"), 100) };
                    foreach (var f in t.Elements())
                    {
                        var type = ((string)f.Attribute("type") ?? "string").ToLowerInvariant();
                        if (type == "get") continue;
                        if (f.Attribute("exclude") != null) continue; // kept by the program only, never sent
                        var fd = new FieldDef { Type = type, Name = f.Name.LocalName };
                        var len = (string)f.Attribute("length") ?? "0";
                        if (len.Contains("-")) len = len.Substring(len.IndexOf('-') + 1);
                        int.TryParse(len, out fd.Length);
                        fd.Default = (string)f.Attribute("default");
                        if (type == "enums")
                        {
                            fd.Name = (string)f.Attribute("name") ?? fd.Name;
                            fd.EnumValues = f.Elements().Where(e => e.Name.LocalName.ToLower() != "null").Select(e => e.Value.Trim()).ToList();
                            // machineAligned: the register numbers the choices from 0
                            if ((string)f.Attribute("machineAligned") == "t") fd.EnumValues = fd.EnumValues.Select((v, i) => i.ToString(CultureInfo.InvariantCulture)).ToList();
                            if (fd.Default == null) fd.Default = fd.EnumValues.FirstOrDefault() ?? "0";
                        }
                        else if (type == "flags")
                        {
                            int sum = 0, def = 0;
                            foreach (var b in f.Elements())
                            {
                                int.TryParse(b.Value.Trim(), out int v);
                                sum += v;
                                if ((string)b.Attribute("default") == "1" || (string)b.Attribute("default") == "t") def += v;
                            }
                            fd.FlagMax = sum;
                            fd.Default = def.ToString(CultureInfo.InvariantCulture);
                        }
                        if (fd.Default == null)
                            fd.Default = type == "string" || type.StartsWith("date") || type == "datetime" ? "" : "0";
                        td.Fields.Add(fd);
                    }
                    if (td.Fields.Count == 0) continue;
                    Tables.Add(td);
                    byRead[td.ReadCmd] = td;
                    byWrite[td.WriteCmd] = td;
                    if (td.Name == "DEPARTMENT") totalDepartments = td.Max;
                    if (td.Name == "CLERK") totalClerks = td.Max;
                }
            foreach (var g in x.Descendants("Group"))
            {
                var kind = (string)g.Attribute("group");
                if (kind == "Images")
                {
                    var c = ((string)g.Attribute("cmd") ?? "b m").Split(' ');
                    imgRowCmd = c[0];
                    if (c.Length > 1) imgPosCmd = c[1];
                    imgSlots = IntOf(g.Attribute("i"), 2);
                    foreach (var d in g.Elements())
                        imgSizes.Add((IntOf(d.Attribute("width"), 0), IntOf(d.Attribute("height"), 0)));
                }
                else if (kind == "Stats")
                    statsCmd = (string)g.Attribute("cmd") ?? "x";
            }
        }

        static int IntOf(XElement e, int def) => e != null && int.TryParse(e.Value.Trim(), out int v) ? v : def;
        static int IntOf(XAttribute a, int def) => a != null && int.TryParse(a.Value.Trim(), out int v) ? v : def;

        // ---------------------------------------------------------------- start state
        void BuildKeys(int n)
        {
            int[] l1 = { 12, 14, 16, 18, 32, 8, 9, 10, 151, 152, 5, 6, 7, 153, 154, 2, 3, 4, 29, 23, 1, 31, 30, 15, 22, 27, 101, 102, 103, 100 };
            int[] l2 = { 13, 19, 17, 20, 32, 8, 9, 10, 155, 156, 5, 6, 7, 2001, 2002, 2, 3, 4, 29, 24, 1, 31, 30, 15, 55, 28, 43, 42, 44, 21 };
            level1 = new int[n + 1];
            level2 = new int[n + 1];
            for (int k = 1; k <= n; k++)
            {
                if (k <= l1.Length) { level1[k] = l1[k - 1]; level2[k] = l2[k - 1]; }
                else { level1[k] = 157 + (k - 31); level2[k] = 2003 + (k - 31); }
            }
        }

        void Seed()
        {
            SeedRow("PLU", 1, ("Barcode", "5201234567890"), ("Description", "COFFEE"), ("Price", "1.50"), ("Dept", "2"), ("Stock", "100.000"), ("VatClass", "2"));
            SeedRow("PLU", 2, ("Barcode", "5201234567891"), ("Description", "WATER 0.5L"), ("Price", "0.50"), ("Dept", "2"), ("Stock", "240.000"), ("VatClass", "2"));
            SeedRow("PLU", 3, ("Barcode", "2000000000003"), ("Description", "BREAD"), ("Price", "0.80"), ("Dept", "1"), ("Stock", "35.500"), ("VatClass", "3"));
            SeedRow("DEPARTMENT", 1, ("Description", "FOOD"), ("MaxPrice", "500.00"), ("DptCat", "1"));
            SeedRow("DEPARTMENT", 2, ("Description", "DRINKS"), ("MaxPrice", "200.00"), ("DptCat", "2"));
            SeedRow("DEPARTMENT", 3, ("Description", "GOODS"), ("MaxPrice", "999.99"), ("DptCat", "3"));
            SeedRow("CLERK", 1, ("ClerkName", "MANAGER"), ("Pin", "1234"), ("ClerkLevel", "2"));
            SeedRow("CLERK", 2, ("ClerkName", "CASHIER"), ("Pin", "0000"), ("ClerkLevel", "1"));
            SeedRow("CUSTOMERS", 1, ("ClientCode", "1000000000001"), ("ClientDescription", "FIRST CUSTOMER"), ("MaxBonus", "100.00"), ("Bonus", "12.50"), ("DiscountAmount", "5.00"), ("DiscountType", "1"), ("ComLine1", "MAIN STREET 1"));
            SeedRow("CUSTOMERS", 2, ("ClientCode", "1000000000002"), ("ClientDescription", "SECOND CUSTOMER"), ("MaxBonus", "50.00"), ("Bonus", "0.00"), ("DiscountAmount", "2.00"), ("DiscountType", "2"));
            SeedRow("FOOTER", 1, ("LineText", "THANK YOU"));
            SeedRow("FOOTER", 2, ("LineText", "SEE YOU SOON"));
        }

        void SeedRow(string table, int no, params (string name, string value)[] values)
        {
            var td = Tables.FirstOrDefault(t => t.Name == table);
            if (td == null || no > td.Max) return;
            var r = td.EmptyRecord(no);
            foreach (var (name, value) in values)
            {
                int i = td.FieldIndex(name);
                if (i > 0) r[i] = value;
            }
            td.Records[no] = r;
        }

        // ---------------------------------------------------------------- dispatch
        public string Handle(string request)
        {
            var parts = request.Split('/').ToList();
            if (request.EndsWith("/")) parts.RemoveAt(parts.Count - 1);
            var cmd = parts[0];
            try
            {
                switch (cmd)
                {
                    case "v": return Ok(cmd, "0", opt.Firmware, opt.Old ? "1" : "2", Str(level1.Length - 1), Str(totalPlus), Str(totalDepartments),
                        Str(totalPayments), Str(totalClerks), Str(totalDiscounts), Str(HeaderLines), "0", Str(Categories));
                    case "a": return Ok(cmd, "0", opt.RegNo, opt.EcrNo, opt.Letters, opt.Model, opt.Firmware);
                    case "B": return ReadKey(parts);
                    case "G": return WriteKey(parts);
                    case "s": return ReadAfm(parts);
                    case "S": return WriteS(parts);
                    case ",": return ReadTax(parts);
                    case "]": return WriteTax(parts);
                    case "=": return Clock(parts);
                    case "L": return Title(parts);
                    case "l": return ReadTitle(parts);
                    case "e": return EftRead(parts);
                    case "E": return EftWrite(parts);
                    case "t": return EftCheck(parts);
                    case "i": return IssuerRead(parts);
                    case "I": return IssuerWrite(parts);
                    case "w": return WebRead(parts);
                    case "W": return WebWrite(parts);
                    case "y": return DayFiles(parts);
                    case "n": return ImageRead(parts);
                }
                if (cmd == imgRowCmd) return ImageRow(parts);
                if (cmd == imgPosCmd) return ImagePosition(parts);
                if (cmd == statsCmd) return Stats(parts);
                if (byRead.TryGetValue(cmd, out var rt)) return TableRead(rt, parts);
                if (byWrite.TryGetValue(cmd, out var wt)) return TableWrite(wt, parts);
                return Fail(Err.UnknownCommand, cmd);
            }
            catch (Exception ex)
            {
                if (!opt.Quiet) Console.Error.WriteLine("  (" + ex.GetType().Name + ": " + ex.Message + ")");
                return Fail(Err.InvalidValue, cmd);
            }
        }

        static string Str(int i) => i.ToString(CultureInfo.InvariantCulture);
        static string Ok(params string[] f) => "00/" + string.Join("/", f) + "/";
        static string Fail(int code, string cmd) => code.ToString("X2") + "/" + cmd + "/";

        static bool Int(string s, out int v) => int.TryParse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out v);

        /// <summary>Checks the field count: exactly n fields after the command, plus the
        /// trailing "0" field a new device takes when newField is set.</summary>
        bool Count(List<string> p, int n, bool newField)
        {
            if (!newField || opt.Old) return p.Count == n + 1;
            return p.Count == n + 2 && p[n + 1] == "0";
        }

        // ---------------------------------------------------------------- keys
        string ReadKey(List<string> p)
        {
            if (!Count(p, 1, true)) return Fail(Err.FieldCount, "B");
            if (!Int(p[1], out int k) || k < 1 || k >= level1.Length) return Fail(Err.OutOfRange, "B");
            return Ok("B", Str(k), Str(level1[k]), Str(level2[k]));
        }

        string WriteKey(List<string> p)
        {
            if (!Count(p, 3, true)) return Fail(Err.FieldCount, "G");
            if (!Int(p[1], out int k) || k < 1 || k >= level1.Length) return Fail(Err.OutOfRange, "G");
            if (!Int(p[2], out int lev) || (lev != 0 && lev != 1)) return Fail(Err.InvalidValue, "G");
            if (!Int(p[3], out int code) || !ValidCode(code)) return Fail(Err.InvalidFunction, "G");
            if (lev == 0) level1[k] = code; else level2[k] = code;
            return Ok("G", Str(k));
        }

        bool ValidCode(int c) =>
            (c >= 0 && c <= 61) || (c >= 63 && c <= 80) || c == 82 || (c >= 90 && c <= 132) ||
            (c >= 151 && c <= 250) || (c >= 310 && c <= 329) || (c >= 351 && c <= 651) ||
            (c >= 2001 && c <= 2001 + totalPlus);

        // ---------------------------------------------------------------- tax-service details
        string ReadAfm(List<string> p)
        {
            if (p.Count < 2 || p[1] != "1") return Fail(Err.OutOfRange, "s");
            return Ok("s", "1", opt.RegNo, opt.EcrNo, afm);
        }

        string WriteS(List<string> p)
        {
            if (p.Count < 28) return Fail(Err.FieldCount, "S");
            var a = p[27];
            if (a.Length > 0)
            {
                if (!Regex.IsMatch(a, "^[0-9]{9}$") || a == "000000000" || a == afm) return Fail(Err.InvalidAfm, "S");
            }
            for (int i = 1; i < p.Count; i++) if (p[i].Length > 0) sRecord[i] = p[i];
            if (a.Length > 0) afm = a;
            return Ok("S", "0");
        }

        string ReadTax(List<string> p)
        {
            if (p.Count < 2 || p[1] != "3") return Fail(Err.OutOfRange, ",");
            return Ok(",", "3", taxEnable, "", "", taxLink, taxPort, taxKey, taxQr);
        }

        string WriteTax(List<string> p)
        {
            if (p.Count != 8) return Fail(Err.FieldCount, "]");
            if (p[1] != "0" && p[1] != "1") return Fail(Err.InvalidValue, "]");
            if (p[6].Length == 0 || p[6].Length > 64 || !Regex.IsMatch(p[6], "^[A-Za-z0-9-]+$")) return Fail(Err.InvalidKey, "]");
            if (p[5].Length > 0 && (!Int(p[5], out int port) || port < 0 || port > 65535)) return Fail(Err.InvalidValue, "]");
            if (p[4].Length > 128 || p[7].Length > 128) return Fail(Err.TextTooLong, "]");
            taxEnable = p[1]; taxLink = p[4]; taxPort = p[5]; taxKey = p[6]; taxQr = p[7];
            return Ok("]", "3");
        }

        string Clock(List<string> p)
        {
            if (p.Count != 2) return Fail(Err.FieldCount, "=");
            if (!Regex.IsMatch(p[1], "^[0-9]{12}$")) return Fail(Err.InvalidClockKey, "=");
            LastClockKey = p[1];
            return Ok("=", "0", DateTime.Now.ToString("ddMMyy", CultureInfo.InvariantCulture), DateTime.Now.ToString("HHmmss", CultureInfo.InvariantCulture));
        }

        string Title(List<string> p)
        {
            if (p.Count != 3) return Fail(Err.FieldCount, "L");
            if (!Int(p[1], out int line) || line < 1 || line > HeaderLines) return Fail(Err.OutOfRange, "L");
            if (p[2].Length > 32) return Fail(Err.TextTooLong, "L");
            if (titleChanges >= opt.TitleLimit) return Fail(Err.TitleLimit, "L");
            titleChanges++;
            header[line] = p[2];
            return Ok("L", Str(line));
        }

        string ReadTitle(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int line) || line < 1 || line > HeaderLines) return Fail(Err.OutOfRange, "l");
            return Ok("l", Str(line), header[line], Str(opt.TitleLimit - titleChanges));
        }

        string DayFiles(List<string> p)
        {
            if (taxEnable != "1" || taxLink.Length == 0) return Fail(Err.TaxLinkNotSet, "y");
            int now = pendingDayFiles;
            sentDayFiles += now;
            pendingDayFiles = 0;
            return Ok("y", "0", Str(now), Str(sentDayFiles));
        }

        // ---------------------------------------------------------------- tables
        string TableRead(TableDef t, List<string> p)
        {
            if (p.Count != 2) return Fail(Err.FieldCount, t.ReadCmd);
            if (!Int(p[1], out int no) || no < 1 || no > t.Max) return Fail(Err.OutOfRange, t.ReadCmd);
            return Ok(new[] { t.ReadCmd }.Concat(t.Get(no)).ToArray());
        }

        string TableWrite(TableDef t, List<string> p)
        {
            var c = t.WriteCmd;
            if (p.Count < 2) return Fail(Err.FieldCount, c);
            if (!Int(p[1], out int no) || no < 1 || no > t.Max) return Fail(Err.OutOfRange, c);
            if (p.Count == 2) { t.Records.Remove(no); return Ok(c, Str(no)); }
            if (p.Count != t.Fields.Count + 1) return Fail(Err.FieldCount, c);
            var rec = new string[t.Fields.Count];
            rec[0] = Str(no);
            for (int i = 1; i < t.Fields.Count; i++)
            {
                int e = CheckField(t.Fields[i], p[i + 1]);
                if (e != 0) return Fail(e, c);
                rec[i] = p[i + 1];
            }
            t.Records[no] = rec;
            return Ok(c, Str(no));
        }

        static int CheckField(FieldDef f, string v)
        {
            var inv = CultureInfo.InvariantCulture;
            switch (f.Type)
            {
                case "string":
                    return f.Length > 0 && v.Length > f.Length ? Err.TextTooLong : 0;
                case "integer":
                    if (v.Length == 0) return 0;
                    if (!Regex.IsMatch(v, "^-?[0-9]+$")) return Err.InvalidValue;
                    return f.Length > 0 && v.TrimStart('-').Length > f.Length ? Err.InvalidValue : 0;
                case "amount":
                case "quantity":
                case "percent":
                case "rate":
                    if (v.Length == 0) return 0;
                    if (!Regex.IsMatch(v, @"^-?[0-9]+(\.[0-9]+)?$")) return Err.InvalidValue;
                    var d = decimal.Parse(v, inv);
                    decimal min = f.Type == "amount" ? -99999999.99m : f.Type == "quantity" ? -999999.999m : 0m;
                    decimal max = f.Type == "amount" ? 99999999.99m : f.Type == "quantity" ? 999999.999m : f.Type == "percent" ? 100m : 9999.999999m;
                    return d < min || d > max ? Err.InvalidValue : 0;
                case "bit":
                    return v == "0" || v == "1" ? 0 : Err.InvalidValue;
                case "enums":
                    return f.EnumValues.Contains(v) ? 0 : Err.InvalidValue;
                case "flags":
                    if (v.Length == 0) return 0;
                    return Int(v, out int fl) && fl >= 0 && fl <= f.FlagMax ? 0 : Err.InvalidValue;
                case "date6":
                    return v.Length == 0 || DateTime.TryParseExact(v, "ddMMyy", inv, DateTimeStyles.None, out _) ? 0 : Err.InvalidValue;
                case "date8":
                    return v.Length == 0 || DateTime.TryParseExact(v, "ddMMyyyy", inv, DateTimeStyles.None, out _) ? 0 : Err.InvalidValue;
                case "time":
                    if (v.Length == 0) return 0;
                    if (!Regex.IsMatch(v, "^[0-9]{1,6}$")) return Err.InvalidValue;
                    int tm = int.Parse(v, inv);
                    return tm / 10000 < 24 && tm / 100 % 100 < 60 && tm % 100 < 60 ? 0 : Err.InvalidValue;
                default:
                    return 0;
            }
        }

        // ---------------------------------------------------------------- statistics
        List<string[]> StatRows()
        {
            var rows = new List<string[]>();
            var plu = Tables.FirstOrDefault(t => t.Name == "PLU");
            if (plu == null) return rows;
            int ib = plu.FieldIndex("Barcode"), id = plu.FieldIndex("Description"), ip = plu.FieldIndex("Price"), idp = plu.FieldIndex("Dept");
            foreach (var no in plu.Records.Keys.OrderBy(k => k))
            {
                var r = plu.Records[no];
                string desc = id > 0 ? r[id] : "";
                if (desc.Length == 0) continue;
                decimal price = ip > 0 && decimal.TryParse(r[ip], NumberStyles.Number, CultureInfo.InvariantCulture, out var pr) ? pr : 0m;
                // In this stub the sold quantity is made up from the PLU number rather than
                // counted from sales. For example, PLU 3 always reports 3 % 7 + 1 = 4 units, so
                // the amount is 4 × 0.80 = 3.20. A real register's statistics reflect the sales it
                // has actually recorded.
                int qty = no % 7 + 1;
                rows.Add(new[] { ib > 0 ? r[ib] : Str(no), desc, idp > 0 ? r[idp] : "1",
                    price.ToString("0.00", CultureInfo.InvariantCulture), Str(qty), (price * qty).ToString("0.00", CultureInfo.InvariantCulture) });
            }
            return rows;
        }

        string Stats(List<string> p)
        {
            var c = statsCmd;
            if (p.Count != 2 || !Int(p[1], out int n)) return Fail(Err.FieldCount, c);
            var rows = StatRows();
            if (n == 0) return Ok(c, "0", Str(rows.Count));
            if (n < 1 || n > rows.Count) return Fail(Err.OutOfRange, c);
            return Ok(new[] { c, Str(n) }.Concat(rows[n - 1]).ToArray());
        }

        // ---------------------------------------------------------------- icons
        string ImageRow(List<string> p)
        {
            var c = imgRowCmd;
            if (p.Count != 6) return Fail(Err.FieldCount, c);
            if (!Int(p[1], out int slot) || slot < 1 || slot > imgSlots) return Fail(Err.OutOfRange, c);
            if (!Int(p[2], out int w) || !Int(p[3], out int h) || w <= 0 || h <= 0 || w % 4 != 0) return Fail(Err.InvalidImage, c);
            if (imgSizes.Count > 0 && !imgSizes.Contains((w, h))) return Fail(Err.InvalidImage, c);
            if (!Int(p[4], out int row) || row < 1 || row > h) return Fail(Err.OutOfRange, c);
            if (p[5].Length != w / 4 || !Regex.IsMatch(p[5], "^[0-9A-Fa-f]*$")) return Fail(Err.InvalidValue, c);
            if (!Bitmaps.TryGetValue(slot, out var bm) || bm.Width != w || bm.Height != h || row == 1)
            {
                int pos = bm?.Position ?? -1;
                Bitmaps[slot] = bm = new Bitmap { Width = w, Height = h, Rows = new string[h], Position = pos };
            }
            bm.Rows[row - 1] = p[5].ToUpperInvariant();
            return Ok(c, Str(slot), Str(row));
        }

        string ImagePosition(List<string> p)
        {
            var c = imgPosCmd;
            if (!(p.Count == 3 || (p.Count == 4 && p[3] == "0"))) return Fail(Err.FieldCount, c);
            if (!Int(p[1], out int slot) || slot < 1 || slot > imgSlots) return Fail(Err.OutOfRange, c);
            if (!Int(p[2], out int pos) || pos < 0 || pos > 2) return Fail(Err.InvalidValue, c);
            if (!Bitmaps.TryGetValue(slot, out var bm)) Bitmaps[slot] = bm = new Bitmap();
            bm.Position = pos;
            return Ok(c, Str(slot), Str(pos));
        }

        /// <summary>n/slot/ gives width, height, rows held, position (-1: none); n/slot/row/ gives that row.</summary>
        string ImageRead(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int slot) || slot < 1 || slot > imgSlots) return Fail(Err.OutOfRange, "n");
            Bitmaps.TryGetValue(slot, out var bm);
            bm = bm ?? new Bitmap();
            if (p.Count == 2) return Ok("n", Str(slot), Str(bm.Width), Str(bm.Height), Str(bm.RowsReceived), Str(bm.Position));
            if (!Int(p[2], out int row) || row < 1 || row > bm.Height) return Fail(Err.OutOfRange, "n");
            return Ok("n", Str(slot), Str(row), bm.Rows?[row - 1] ?? "");
        }

        // ---------------------------------------------------------------- EFTPOS, issuer, web services
        // e/<slot>/ -> description, IP, port, timeout, active, protocol, bitmap 1-3, payments, transactions
        string EftRead(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int slot) || slot < 1 || slot > 3) return Fail(Err.OutOfRange, "e");
            return Ok(new[] { "e", Str(slot) }.Concat(Eft.TryGetValue(slot, out var r) ? r : EftDefault).ToArray());
        }

        string EftWrite(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int slot) || slot < 1 || slot > 3) return Fail(Err.OutOfRange, "E");
            if (p.Count == 2) { Eft.Remove(slot); return Ok("E", Str(slot)); }
            if (!Count(p, EftDefault.Length + 1, true)) return Fail(Err.FieldCount, "E");
            var f = p.Skip(2).Take(EftDefault.Length).ToList();
            if (f[0].Length > 20) return Fail(Err.TextTooLong, "E");
            if (f[1].Length > 0 && !System.Net.IPAddress.TryParse(f[1], out _)) return Fail(Err.InvalidValue, "E");
            if (!Int(f[2], out int port) || port < 0 || port > 65535) return Fail(Err.InvalidValue, "E");
            if (!Int(f[3], out int tmo) || tmo < 0 || tmo > 999) return Fail(Err.InvalidValue, "E");
            if (f[4] != "0" && f[4] != "1") return Fail(Err.InvalidValue, "E");
            for (int i = 5; i < f.Count; i++)
                if (f[i].Length > 0 && (!Int(f[i], out int v) || v < 0)) return Fail(Err.InvalidValue, "E");
            Eft[slot] = f.ToArray();
            return Ok("E", Str(slot));
        }

        string EftCheck(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int slot) || slot < 1 || slot > 3) return Fail(Err.OutOfRange, "t");
            if (!Eft.TryGetValue(slot, out var r) || r[1].Length == 0 || r[4] != "1") return Fail(Err.EftposNotSet, "t");
            // This stub reports success based only on the stored settings: the IP must be
            // non-empty and the active flag must be "1". It never contacts a payment terminal,
            // whereas a real connection test depends on reaching the terminal at that address and
            // port.
            return Ok("t", Str(slot), "OK " + r[1] + ":" + r[2]);
        }

        // i/1/ -> name, activity, address, city, VAT number, tax office, phone
        string IssuerRead(List<string> p)
        {
            if (p.Count < 2 || p[1] != "1") return Fail(Err.OutOfRange, "i");
            return Ok(new[] { "i", "1" }.Concat(issuer).ToArray());
        }

        string IssuerWrite(List<string> p)
        {
            if (p.Count < 2 || p[1] != "1") return Fail(Err.OutOfRange, "I");
            var f = p.Skip(2).ToList();
            if (f.Count == issuer.Length + 1 && f[f.Count - 1] == "0") f.RemoveAt(f.Count - 1);
            if (f.Count != issuer.Length) return Fail(Err.FieldCount, "I");
            if (f.Any(x => x.Length > 48)) return Fail(Err.TextTooLong, "I");
            if (f[4].Length > 0 && !Regex.IsMatch(f[4], "^[0-9]{9}$")) return Fail(Err.InvalidAfm, "I");
            issuer = f.ToArray();
            return Ok("I", "1");
        }

        // w/<n>/ -> enabled; W/<n>/<0|1>/ sets it
        string WebRead(List<string> p)
        {
            if (p.Count < 2 || !Int(p[1], out int n) || n < 1 || n > WebServices) return Fail(Err.OutOfRange, "w");
            return Ok("w", Str(n), web.TryGetValue(n, out var v) ? v : "0");
        }

        string WebWrite(List<string> p)
        {
            if (p.Count < 3) return Fail(Err.FieldCount, "W");
            if (!Int(p[1], out int n) || n < 1 || n > WebServices) return Fail(Err.OutOfRange, "W");
            if (p[2] != "0" && p[2] != "1") return Fail(Err.InvalidValue, "W");
            web[n] = p[2];
            return Ok("W", Str(n));
        }

        public string Describe()
        {
            var sb = new StringBuilder();
            sb.AppendLine($"keys {level1.Length - 1}, {(opt.Old ? "old" : "new")} device, serial {opt.Letters}{opt.RegNo}");
            foreach (var t in Tables)
                sb.AppendLine($"  {t.Name}: read {t.ReadCmd}/<No>/, write {t.WriteCmd}/<No>/<{t.Fields.Count - 1} fields>/, 1..{t.Max}, {t.Records.Count} held");
            sb.Append($"  icons: {imgRowCmd} rows, {imgPosCmd} position, {imgSlots} slots; stats: {statsCmd}");
            return sb.ToString();
        }
    }

    public static class Check
    {
        /// <summary>Byte sum mod 256, then mod 100, as two digits (UdpVerify.Verify).</summary>
        public static string Digits(byte[] b, int offset, int count)
        {
            byte c = 0;
            for (int i = offset; i < offset + count; i++) c += b[i];
            return (c % 100).ToString("00", CultureInfo.InvariantCulture);
        }
    }
}
