''' <summary>
''' Holds, as public fields with no methods, the settings of a low/high range entry together with
''' the DevExpress editors and layout items that show it, and OptionControlSet does the same for a
''' single-value option; callers fill and read the fields directly.
''' </summary>
Public Class RangeControlSet
    Public RangeUID As Integer
    Public RangeType As Integer
    Public RangeLabel As String
    Public LeftParameter As String
    Public RightParameter As String
    Public AllowExclude As Boolean
    Public MultiSelect As Integer
    Public IsRequired As Boolean
    Public ShowInHeader As Boolean
    Public DefaultLow As String
    Public DefaultHigh As String
    Public RangeField As String
    Public LeftVariable As String
    Public RightVariable As String
    Public ExcludeCombo As DevExpress.XtraEditors.ComboBoxEdit
    Public MultiCheckbox As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Typed as the base Control so any editor kind fits; callers must cast before reading a value,
    ''' and both stay Nothing until assigned.
    ''' </summary>
    Public LowControl As Control
    Public HighControl As Control
    Public MultiControl As DevExpress.XtraEditors.TokenEdit
    Public LciExclude As DevExpress.XtraLayout.LayoutControlItem
    Public LciMultiCheck As DevExpress.XtraLayout.LayoutControlItem
    Public LciLow As DevExpress.XtraLayout.LayoutControlItem
    Public LciHigh As DevExpress.XtraLayout.LayoutControlItem
    Public LciMulti As DevExpress.XtraLayout.LayoutControlItem
End Class

Public Class OptionControlSet
    Public OptionUID As Integer
    Public OptionType As Integer
    Public OptionLabel As String
    Public VariableName As String
    Public ParameterName As String
    Public IsRequired As Boolean
    Public ShowInHeader As Boolean
    Public DefaultValue As String
    Public OptionItems As String
    Public LabelControl As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Likewise typed as Control and Nothing until assigned, so code must check and cast it.
    ''' </summary>
    Public EditControl As Control
    Public LciLabel As DevExpress.XtraLayout.LayoutControlItem
    Public LciEdit As DevExpress.XtraLayout.LayoutControlItem
End Class
