using System.Collections.Generic;
using System.Drawing.Printing;
using ReflectionIT.Common.Reporting;
using Xunit;

public class ReportTests
{
	/// <summary>Prints the report to a preview controller and returns the page numbers it drew.</summary>
	static List<int> PrintPages(Report report)
	{
		var pages = new List<int>();
		report.NewPage += (sender, items, page) => pages.Add(page);
		// The preview controller draws the pages in memory, so no printer is needed.
		var document = (PrintDocument)typeof(Report).GetField("mDocument", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(report);
		document.PrintController = new PreviewPrintController();
		report.Print();
		return pages;
	}

	[Fact]
	public void ShortReportPrintsOnePageWithItsHeader()
	{
		var report = new Report { Title = "INVESTOR LISTING", SubTitle = "<ALL>" };
		report.Items.Add(new ReportText("first", 0));
		report.Items.Add(new ReportHorizontalLine(0, report.Width));
		Assert.Equal(new[] { 1 }, PrintPages(report));
	}
}
