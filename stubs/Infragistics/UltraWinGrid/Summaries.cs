// Stand-in for the Infragistics UltraWinGrid control (v6.2): band summaries (Sum and custom calculators),
// their values per row collection and the events. Written from the ElbeZa callers only.
using System;
using System.Collections;
using System.Collections.Generic;

namespace Infragistics.Win.UltraWinGrid
{
    public interface ICustomSummaryCalculator
    {
        void BeginCustomSummary(SummarySettings summarySettings, RowsCollection rows);
        void AggregateCustomSummary(SummarySettings summarySettings, UltraGridRow row);
        object EndCustomSummary(SummarySettings summarySettings, RowsCollection rows);
    }

    public class SummarySettingsCollection : IEnumerable
    {
        internal readonly List<SummarySettings> list_ = new List<SummarySettings>();
        readonly UltraGridBand band_;
        internal SummarySettingsCollection(UltraGridBand band) { band_ = band; }
        public int Count { get { return list_.Count; } }
        public SummarySettings this[int index] { get { return list_[index]; } }
        public SummarySettings this[string key] { get { return list_.Find(s => string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Key not found: " + key); } }
        public bool Exists(string key) { return list_.Exists(s => string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase)); }
        public void Clear() { list_.Clear(); band_.Layout.grid_?.DataChanged(); }
        public IEnumerator GetEnumerator() { return list_.GetEnumerator(); }

        public SummarySettings Add(SummaryType type, UltraGridColumn sourceColumn)
        {
            return Add(null, type, null, sourceColumn, SummaryPosition.UseSummaryPositionColumn, sourceColumn);
        }

        public SummarySettings Add(string key, SummaryType type, UltraGridColumn sourceColumn, SummaryPosition position)
        {
            return Add(key, type, null, sourceColumn, position, sourceColumn);
        }

        public SummarySettings Add(string key, SummaryType type, ICustomSummaryCalculator calculator, UltraGridColumn sourceColumn,
                                   SummaryPosition position, UltraGridColumn positionColumn)
        {
            var s = new SummarySettings(band_, key, type, calculator, sourceColumn, position, positionColumn);
            list_.Add(s);
            band_.Layout.grid_?.DataChanged();
            return s;
        }
    }

    public class SummarySettings
    {
        internal SummarySettings(UltraGridBand band, string key, SummaryType type, ICustomSummaryCalculator calculator,
                                 UltraGridColumn sourceColumn, SummaryPosition position, UltraGridColumn positionColumn)
        {
            Band = band; Key = key; SummaryType = type; CustomSummaryCalculator = calculator;
            SourceColumn = sourceColumn; SummaryPosition = position; SummaryPositionColumn = positionColumn;
        }
        public UltraGridBand Band { get; private set; }
        public string Key { get; private set; }
        public SummaryType SummaryType { get; set; }
        public ICustomSummaryCalculator CustomSummaryCalculator { get; set; }
        public UltraGridColumn SourceColumn { get; set; }
        public SummaryPosition SummaryPosition { get; set; }
        public UltraGridColumn SummaryPositionColumn { get; set; }
        public string DisplayFormat { get; set; } = "{0}";
        public Appearance Appearance { get; } = new Appearance();
        public bool Hidden { get; set; }
        public object Tag { get; set; }

        /// <summary>The value over the given rows (Sum adds the source column; Custom asks the calculator).</summary>
        internal object Calculate(RowsCollection rows)
        {
            switch (SummaryType)
            {
                case SummaryType.Custom:
                    if (CustomSummaryCalculator == null) return null;
                    CustomSummaryCalculator.BeginCustomSummary(this, rows);
                    foreach (UltraGridRow r in rows) CustomSummaryCalculator.AggregateCustomSummary(this, r);
                    return CustomSummaryCalculator.EndCustomSummary(this, rows);
                case SummaryType.Count:
                    return rows.Count;
                default:
                    var values = new List<decimal>();
                    foreach (UltraGridRow r in rows)
                    {
                        object v = r.Cells[SourceColumn].Value;
                        if (v == null || v is DBNull) continue;
                        try { values.Add(Convert.ToDecimal(v)); } catch (Exception) { }
                    }
                    if (SummaryType == SummaryType.Sum) { decimal sum = 0; foreach (var d in values) sum += d; return sum; }
                    if (values.Count == 0) return null;
                    if (SummaryType == SummaryType.Average) { decimal sum = 0; foreach (var d in values) sum += d; return sum / values.Count; }
                    values.Sort();
                    return SummaryType == SummaryType.Minimum ? values[0] : values[values.Count - 1];
            }
        }
    }

    /// <summary>One summary's value over one row collection.</summary>
    public class SummaryValue
    {
        internal SummaryValue(SummarySettings settings, RowsCollection rows) { SummarySettings = settings; ParentRows = rows; }
        public SummarySettings SummarySettings { get; private set; }
        public RowsCollection ParentRows { get; private set; }
        public string Key { get { return SummarySettings.Key; } }
        public object Value { get; internal set; }
        public string SummaryText
        {
            get
            {
                string f = SummarySettings.DisplayFormat ?? "{0}";
                try { return string.Format(f, Value); } catch (FormatException) { return Convert.ToString(Value); }
            }
        }
        public Appearance Appearance { get { return SummarySettings.Appearance; } }
    }

    public class SummaryValueChangedEventArgs : EventArgs
    {
        public SummaryValueChangedEventArgs(SummaryValue summaryValue) { SummaryValue = summaryValue; }
        public SummaryValue SummaryValue { get; private set; }
    }
}
