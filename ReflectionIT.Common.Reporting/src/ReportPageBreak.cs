/*
 * Forces a page break: its printed height is the whole page height, which pushes
 * Report.PrintPage's running Y past the bottom margin and ends the page.
 */
using System.Drawing;
using System.Drawing.Printing;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Forceert een page break.
	/// </summary>
	public class ReportPageBreak : IReportItem
	{
		/// <summary>
		/// Holds no pen or font, so there is nothing to release.
		/// </summary>
		public void Dispose() {	}

		float IReportItem.Print(PrintPageEventArgs ev, float x, float y, Font font)
		{
			return ev.PageBounds.Height;
		}	
	}
}
