// Stand-in for Microsoft.Reporting.WinForms (ReportViewer for WinForms): the data-source and callback types
// that 034, 025 and 065 use with LocalReport.
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Text;

namespace Microsoft.Reporting.WinForms
{
    /// <summary>A named data set of the report (a DataTable, DataView or any list of rows).</summary>
    public class ReportDataSource
    {
        public ReportDataSource() { }
        public ReportDataSource(string name, object dataSourceValue) { Name = name; Value = dataSourceValue; }
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class ReportDataSourceCollection : Collection<ReportDataSource>
    {
        public ReportDataSource this[string name]
        {
            get { foreach (var d in this) if (string.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase)) return d; return null; }
        }
    }

    /// <summary>Something in the report that could not be processed (an expression the stand-in does not evaluate).</summary>
    public class Warning
    {
        internal Warning(string message, string objectName) { Message = message; ObjectName = objectName; }
        public string Message { get; private set; }
        public string ObjectName { get; private set; }
        public string Code { get { return "rsStandIn"; } }
        public Severity Severity { get { return Severity.Warning; } }
    }

    public enum Severity { Warning, Error }

    public enum ProcessingMode { Local, Remote }

    public delegate Stream CreateStreamCallback(string name, string extension, Encoding encoding, string mimeType, bool willSeek);

    public delegate void SubreportProcessingEventHandler(object sender, SubreportProcessingEventArgs e);

    /// <summary>Asks the caller for the data sources of a subreport.</summary>
    public class SubreportProcessingEventArgs : EventArgs
    {
        internal SubreportProcessingEventArgs(string reportPath, ReadOnlyCollection<string> dataSourceNames)
        {
            ReportPath = reportPath; DataSourceNames = dataSourceNames; DataSources = new ReportDataSourceCollection();
        }
        public string ReportPath { get; private set; }
        public ReadOnlyCollection<string> DataSourceNames { get; private set; }
        public ReportDataSourceCollection DataSources { get; private set; }
    }
}
