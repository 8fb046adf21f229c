// Stand-in for Crystal Reports (commercial renderer, not rebuilt): the CrystalDecisions.Shared
// types that 007 and 015 use, written from their callers.
using System;

namespace CrystalDecisions.Shared
{
    public class CrystalReportsException : Exception
    {
        public CrystalReportsException(string message) : base(message) { }
        public CrystalReportsException(string message, Exception inner) : base(message, inner) { }
    }

    public class ConnectionInfo
    {
        public string ServerName { get; set; } = "";
        public string DatabaseName { get; set; } = "";
        public string UserID { get; set; } = "";
        public string Password { get; set; } = "";
    }

    public class TableLogOnInfo
    {
        public ConnectionInfo ConnectionInfo { get; set; } = new ConnectionInfo();
    }

    public enum ExportFormatType { PortableDocFormat }

    public enum PaperOrientation { DefaultPaperOrientation, Portrait }

    public enum PaperSize { DefaultPaperSize, PaperA4 }

    /// <summary>Only named as a type (toolbox bitmap attribute of the cached report wrappers).</summary>
    public class ExportOptions { }

    /// <summary>Parameter type of ICachedReport.GetCustomizedCacheKey.</summary>
    public class RequestContext { }
}
