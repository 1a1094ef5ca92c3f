// Stand-in for the DevExpress WinForms suite (not to be had here): the mask managers the designers name, and the
// formatting/parsing a text editor does for them (numeric and date masks format and parse EditValue; simple masks
// place the typed characters among the literals; regular-expression masks keep the text).
using System;
using System.Globalization;
using System.Text;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.Data.Mask
{
    /// <summary>
    /// The mask manager classes here are empty and serve only as type markers that MaskEngine.From
    /// maps to a mask kind; the library's mask managers carry the editing logic themselves, which
    /// MaskEngine takes over in this stub.
    /// </summary>
    public class MaskManager { }
    public class NumericMaskManager : MaskManager
    {
        public enum ValueAfterDelete { None = 0, Null = 1, ZeroThenNull = 2 }
    }
    public class DateTimeMaskManager : MaskManager { }
    public class DateOnlyMaskManager : DateTimeMaskManager { }
    public class SimpleMaskManager : MaskManager { }
    public class RegularMaskManager : MaskManager { }
    public class RegExpMaskManager : RegularMaskManager { }

    internal enum MaskKind { None, Numeric, Date, Simple, Regex }

    /// <summary>What a text editor does with its mask: display text from a value, value from typed text.</summary>
    internal sealed class MaskEngine
    {
        public MaskKind Kind;
        public string Mask = "";
        public Type ValueType;
        public bool SaveLiterals = true;
        static CultureInfo Culture => CultureInfo.CurrentCulture;

        public static MaskEngine From(MaskSettings s, MaskProperties m, bool dateEditor)
        {
            var e = new MaskEngine();
            var t = s.MaskManagerType;
            e.Mask = s.MaskExpression ?? "";
            if (t == null && m != null && m.MaskType != MaskType.None)
            {
                e.Mask = m.EditMask;
                switch (m.MaskType)
                {
                    case MaskType.Numeric: t = typeof(NumericMaskManager); break;
                    case MaskType.DateTime: case MaskType.DateTimeAdvancingCaret: t = typeof(DateTimeMaskManager); break;
                    case MaskType.Simple: t = typeof(SimpleMaskManager); break;
                    default: t = typeof(RegularMaskManager); break;
                }
            }
            if (t == null && dateEditor) t = typeof(DateTimeMaskManager);
            e.Kind = t == null ? MaskKind.None
                : typeof(NumericMaskManager).IsAssignableFrom(t) ? MaskKind.Numeric
                : typeof(DateTimeMaskManager).IsAssignableFrom(t) ? MaskKind.Date
                : typeof(SimpleMaskManager).IsAssignableFrom(t) ? MaskKind.Simple
                : MaskKind.Regex;
            if (e.Kind == MaskKind.Date && e.Mask.Length == 0) e.Mask = "d";
            if (e.Kind == MaskKind.Numeric && e.Mask.Length == 0) e.Mask = "G";
            e.ValueType = s.Get("valueType") as Type;
            if (s.Get("saveLiterals") is bool b) e.SaveLiterals = b;
            return e;
        }

        public bool IntegerOnly => Kind == MaskKind.Numeric && (Mask.StartsWith("d", StringComparison.OrdinalIgnoreCase)
            || Mask.StartsWith("n0", StringComparison.OrdinalIgnoreCase) || Mask == "0"
            || Mask.Equals("N00", StringComparison.OrdinalIgnoreCase) || Mask.StartsWith("c0", StringComparison.OrdinalIgnoreCase));

        /// <summary>Text shown for a value.</summary>
        public string Format(object value)
        {
            if (value == null || value is DBNull) return "";
            switch (Kind)
            {
                case MaskKind.Numeric:
                    decimal d;
                    if (!TryDecimal(value, out d)) return Convert.ToString(value);
                    if (Mask.StartsWith("d", StringComparison.OrdinalIgnoreCase))
                        return ((long)Math.Round(d)).ToString(Mask, Culture);
                    try { return d.ToString(Mask, Culture); } catch (FormatException) { return d.ToString(Culture); }
                case MaskKind.Date:
                    DateTime dt;
                    if (value is DateTime x) dt = x;
                    else if (!DateTime.TryParse(Convert.ToString(value), Culture, DateTimeStyles.None, out dt)) return Convert.ToString(value);
                    try { return dt.ToString(Mask, Culture); } catch (FormatException) { return dt.ToString("d", Culture); }
                case MaskKind.Simple:
                    return Lay(Convert.ToString(value));
                default:
                    return Convert.ToString(value, Culture);
            }
        }

        /// <summary>Text put in the box while it is edited (numbers without group separators or symbols).</summary>
        public string EditText(object value)
        {
            if (Kind != MaskKind.Numeric) return Format(value);
            decimal d;
            if (value == null || value is DBNull || !TryDecimal(value, out d)) return "";
            return IntegerOnly ? Math.Round(d).ToString("0", Culture) : d.ToString("0.##########", Culture);
        }

        /// <summary>The value for typed text; ok is false where the text holds no value of the mask's kind.</summary>
        public object Parse(string text, out bool ok)
        {
            ok = true;
            text = text ?? "";
            switch (Kind)
            {
                case MaskKind.Numeric:
                    if (text.Trim().Length == 0) return null;
                    decimal d;
                    if (!decimal.TryParse(text, NumberStyles.Any, Culture, out d)) { ok = false; return null; }
                    if (Mask.StartsWith("p", StringComparison.OrdinalIgnoreCase) && text.Contains("%")) d /= 100;
                    return ToValueType(d);
                case MaskKind.Date:
                    if (text.Trim().Length == 0) return null;
                    DateTime dt;
                    if (DateTime.TryParseExact(text, Mask.Length == 1 ? Culture.DateTimeFormat.ShortDatePattern : Mask, Culture, DateTimeStyles.AllowWhiteSpaces, out dt)
                        || DateTime.TryParse(text, Culture, DateTimeStyles.AllowWhiteSpaces, out dt))
                        return dt;
                    ok = false; return null;
                case MaskKind.Simple:
                    string raw = Raw(text);
                    if (raw.Length == 0) return "";
                    return SaveLiterals ? Lay(raw).TrimEnd() : raw;
                default:
                    return text;
            }
        }

        object ToValueType(decimal d)
        {
            var t = ValueType ?? typeof(decimal);
            try { return Convert.ChangeType(d, t, Culture); } catch (OverflowException) { return d; }
        }

        static bool TryDecimal(object value, out decimal d)
        {
            if (value is string s) return decimal.TryParse(s, NumberStyles.Any, Culture, out d);
            try { d = Convert.ToDecimal(value, Culture); return true; } catch (Exception) { d = 0; return false; }
        }

        // Simple masks: 0 digit, 9 optional digit, # digit/sign/space, L letter, l optional letter, A alphanumeric,
        // a optional alphanumeric, C any char, \x literal x; anything else is a literal.
        static bool IsPlaceholder(char m) => "09#LlAaC?&".IndexOf(m) >= 0;
        static bool Fits(char m, char c)
        {
            switch (m)
            {
                case '0': case '9': return char.IsDigit(c);
                case '#': return char.IsDigit(c) || c == '+' || c == '-';
                case 'L': case 'l': case '?': return char.IsLetter(c);
                case 'A': case 'a': return char.IsLetterOrDigit(c);
                default: return !char.IsControl(c);
            }
        }

        /// <summary>The typed characters of a text, without the mask's literals.</summary>
        public string Raw(string text)
        {
            var sb = new StringBuilder();
            int ti = 0;
            text = text ?? "";
            for (int mi = 0; mi < Mask.Length && ti < text.Length; mi++)
            {
                char m = Mask[mi];
                if (m == '\\' && mi + 1 < Mask.Length) { mi++; if (text[ti] == Mask[mi]) ti++; continue; }
                if (!IsPlaceholder(m)) { if (text[ti] == m) ti++; continue; }
                while (ti < text.Length && !Fits(m, text[ti])) ti++;
                if (ti < text.Length) sb.Append(text[ti++]);
            }
            return sb.ToString();
        }

        /// <summary>Places typed characters among the literals, up to the last character typed.</summary>
        public string Lay(string typed)
        {
            string raw = Raw(typed);
            if (raw.Length == 0) raw = FitAll(typed);
            var sb = new StringBuilder();
            int ri = 0;
            for (int mi = 0; mi < Mask.Length && ri < raw.Length; mi++)
            {
                char m = Mask[mi];
                if (m == '\\' && mi + 1 < Mask.Length) { sb.Append(Mask[++mi]); continue; }
                if (!IsPlaceholder(m)) { sb.Append(m); continue; }
                if (Fits(m, raw[ri])) sb.Append(raw[ri++]);
                else if (m == '9' || m == 'l' || m == 'a') { }
                else break;
            }
            return sb.ToString();
        }

        string FitAll(string text)
        {
            var sb = new StringBuilder();
            foreach (char c in text ?? "") if (char.IsLetterOrDigit(c)) sb.Append(c);
            return sb.ToString();
        }

        /// <summary>Whether a key typed into the box can belong to this mask's text.</summary>
        public bool Accepts(char c)
        {
            if (char.IsControl(c)) return true;
            switch (Kind)
            {
                case MaskKind.Numeric:
                    var nf = Culture.NumberFormat;
                    if (char.IsDigit(c) || c == '-' || nf.NegativeSign.IndexOf(c) >= 0) return true;
                    if (!IntegerOnly && (nf.NumberDecimalSeparator.IndexOf(c) >= 0 || nf.CurrencyDecimalSeparator.IndexOf(c) >= 0)) return true;
                    return false;
                case MaskKind.Date:
                    return char.IsLetterOrDigit(c) || c == '/' || c == '-' || c == '.' || c == ' ' || c == ':';
                case MaskKind.Simple:
                    foreach (char m in Mask) if (IsPlaceholder(m) && Fits(m, c)) return true;
                    return false;
                // Regular-expression masks let every key through here, and Parse keeps the text as
                // typed; the library's regular-expression mask refuses keys that the expression
                // cannot match.
                default:
                    return true;
            }
        }
    }
}
