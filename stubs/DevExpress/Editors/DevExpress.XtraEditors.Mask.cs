// Stand-in for the DevExpress WinForms suite (not to be had here): mask settings of the text editors.
using System;
using System.Collections.Generic;

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None = 0, Numeric = 1, DateTime = 2, Simple = 3, Regular = 4, RegEx = 5, DateTimeAdvancingCaret = 6 }

    /// <summary>Named mask settings as the designers write them: MaskManagerType, mask, valueType, saveLiterals...</summary>
    public class MaskSettings
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        public event EventHandler Changed;
        public void Set(string name, object value) { values[name] = value; Changed?.Invoke(this, EventArgs.Empty); }
        public object Get(string name) { object v; return values.TryGetValue(name, out v) ? v : null; }
        public string MaskExpression { get => Get("mask") as string; set => Set("mask", value); }
        public Type MaskManagerType { get => Get("MaskManagerType") as Type; set => Set("MaskManagerType", value); }
    }

    /// <summary>The older mask properties (Properties.Mask.EditMask / MaskType).</summary>
    public class MaskProperties
    {
        public event EventHandler Changed;
        string editMask = ""; MaskType maskType; bool useAsDisplay;
        public string EditMask { get => editMask; set { editMask = value ?? ""; Changed?.Invoke(this, EventArgs.Empty); } }
        public MaskType MaskType { get => maskType; set { maskType = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseMaskAsDisplayFormat { get => useAsDisplay; set { useAsDisplay = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }
}
