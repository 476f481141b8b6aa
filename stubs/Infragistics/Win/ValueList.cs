// Stand-in for the Infragistics WinForms controls v6.2: ValueList, a list of data values with their display
// texts that combo editors and grid cells show and pick from.
using System;
using System.Collections.Generic;

namespace Infragistics.Win
{
    public interface IValueList
    {
        /// <summary>The display text of a data value (the value's own text where the list lacks it).</summary>
        string GetText(object dataValue);
    }

    public class ValueListItem
    {
        public ValueListItem(object dataValue, string displayText) { DataValue = dataValue; displayText_ = displayText; }

        private string displayText_;
        public object DataValue { get; set; }
        public string DisplayText
        {
            get { return displayText_ ?? (DataValue == null ? "" : Convert.ToString(DataValue)); }
            set { displayText_ = value; }
        }
        public override string ToString() { return DisplayText; }
    }

    public class ValueListItemsCollection : System.Collections.ObjectModel.Collection<ValueListItem>
    {
        public ValueListItem Add(object dataValue, string displayText) { return Add(new ValueListItem(dataValue, displayText)); }
        public new ValueListItem Add(ValueListItem item) { base.Add(item); return item; }
    }

    public class ValueList : IValueList
    {
        public ValueList() { ValueListItems = new ValueListItemsCollection(); Appearance = new Appearance(); }

        public ValueListItemsCollection ValueListItems { get; private set; }
        public Appearance Appearance { get; set; }

        /// <summary>The item whose data value equals the given one (numbers compared by value), or null.</summary>
        internal ValueListItem FindByDataValue(object dataValue)
        {
            if (dataValue == null || dataValue is DBNull) return null;
            foreach (ValueListItem item in ValueListItems)
                if (SameValue(item.DataValue, dataValue)) return item;
            return null;
        }

        internal ValueListItem FindByText(string text)
        {
            foreach (ValueListItem item in ValueListItems)
                if (string.Equals(item.DisplayText, text, StringComparison.CurrentCultureIgnoreCase)) return item;
            return null;
        }

        public string GetText(object dataValue)
        {
            ValueListItem item = FindByDataValue(dataValue);
            return item != null ? item.DisplayText : (dataValue == null || dataValue is DBNull ? "" : Convert.ToString(dataValue));
        }

        internal static bool SameValue(object a, object b)
        {
            if (a == null || b == null || a is DBNull || b is DBNull) return (a == null || a is DBNull) && (b == null || b is DBNull);
            if (a.Equals(b)) return true;
            if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string))
            {
                try { return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { return false; }
            }
            return string.Equals(Convert.ToString(a), Convert.ToString(b));
        }
    }
}
