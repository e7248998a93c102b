// Stand-in for the ActiveReports export filters (can't be had here): BaseReport only declares and
// constructs them, so they hold no behaviour.
namespace DataDynamics.ActiveReports.Export.Pdf
{
	public class PdfExport
	{
	}
}

namespace DataDynamics.ActiveReports.Export.Html
{
	public class HtmlExport
	{
	}
}

namespace DataDynamics.ActiveReports.Export.Xls
{
	public class XlsExport
	{
		public int Tweak { get; set; }
	}
}
