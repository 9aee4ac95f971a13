using System.Collections.Generic;
using System.Linq;
using System.Drawing.Printing;
using ReflectionIT.Common.Reporting;
using Xunit;

public class ReportTests
{
	/// <summary>Prints the report to a preview controller and returns the page numbers it drew.
	/// With direct, the document is printed as the preview dialog's print button prints it.</summary>
	static List<int> PrintPages(Report report, bool direct = false)
	{
		var pages = new List<int>();
		report.NewPage += (sender, items, page) => pages.Add(page);
		// The preview controller draws the pages in memory, so no printer is needed.
		var document = (PrintDocument)typeof(Report).GetField("mDocument", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(report);
		document.PrintController = new PreviewPrintController();
		if (direct)
			document.Print();
		else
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

	[Fact]
	public void PageBreakStartsANewPageWithItsOwnHeader()
	{
		var report = new Report { Title = "T" };
		report.Items.Add(new ReportText("one", 0));
		report.Items.Add(new ReportPageBreak());
		report.Items.Add(new ReportText("two", 0));
		Assert.Equal(new[] { 1, 2 }, PrintPages(report));
	}

	[Fact]
	public void LongReportRunsOnToMorePagesAndPrintsAgainFromTheStart()
	{
		var report = new Report { Title = "T" };
		for (int i = 0; i < 150; i++)
			report.Items.Add(new ReportText("line " + i, 0));
		var pages = PrintPages(report).ToArray();
		Assert.True(pages.Length > 1);
		Assert.Equal(pages, PrintPages(report));
		// The preview dialog's print button prints the document again after the preview drew it.
		Assert.Equal(pages, PrintPages(report, true));
	}

	[Fact]
	public void GroupPutsItsItemsSideBySide()
	{
		var group = new ReportGroup();
		group.Items.Add(new ReportText("left", 0));
		group.Items.Add(new ReportText("right", 200));
		using (var bitmap = new System.Drawing.Bitmap(850, 1100))
		using (var g = System.Drawing.Graphics.FromImage(bitmap))
		using (var font = new System.Drawing.Font("Courier New", 10))
		{
			var bounds = new System.Drawing.Rectangle(0, 0, 850, 1100);
			var ev = new PrintPageEventArgs(g, bounds, bounds, new PageSettings());
			Assert.Equal(font.GetHeight(g), ((IReportItem)group).Print(ev, 0, 0, font), 3);
			group.FixedTop = false;
			// Stacked, the group still answers the tallest item's height.
			Assert.Equal(font.GetHeight(g), ((IReportItem)group).Print(ev, 0, 0, font), 3);
		}
	}

	[Fact]
	public void TextWithNoWidthGivenIsDrawnDespiteItsRightMargin()
	{
		using (var bitmap = new System.Drawing.Bitmap(400, 100))
		using (var g = System.Drawing.Graphics.FromImage(bitmap))
		using (var font = new System.Drawing.Font("Courier New", 10))
		{
			g.Clear(System.Drawing.Color.White);
			var bounds = new System.Drawing.Rectangle(0, 0, 400, 100);
			var text = new ReportText("WWWW", 10) { Margin = new Margins(2, 2, 0, 0) };
			((IReportItem)text).Print(new PrintPageEventArgs(g, bounds, bounds, new PageSettings()), 0, 0, font);
			Assert.Contains(Enumerable.Range(0, 400 * 20), i => bitmap.GetPixel(i % 400, i / 400).R < 128);
		}
	}
}
