using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Raised once per printed page after the built-in header is assembled, so handlers can add or
	/// change items before it is drawn; page counts from 1.
	/// </summary>
	public delegate void NewPageHandler(object sender, ReportItemCollection items, int page);

	/// <summary>
	/// Holds the item list and a PrintDocument; rows are consumed across PrintPage calls, so every
	/// entry point resets the row and page counters first.
	/// </summary>
	public class Report : IDisposable
	{
		protected ReportItemCollection mItems = null;
		protected Font mFont = null;
		protected PrintDocument mDocument = null;
		protected int mCurrentReportRow = 0;
		protected int mPage = 0;
		private string mTitle = null;
		private string mSubTitle = null;

		public event NewPageHandler NewPage = null;

		public Report()
		{
			this.mItems = new ReportItemCollection();
			this.mDocument = new PrintDocument();
			this.mDocument.PrintPage += new PrintPageEventHandler(PrintPage);
			// Every print starts from the first row, the preview dialog's own print button too.
			this.mDocument.BeginPrint += delegate { this.mCurrentReportRow = 0; this.mPage = 0; };
			this.DefaultFont = new Font("Courier New", 10);
			// Margins are in hundredths of an inch, so 55 is 0.55 inch on each side.
			this.DefaultPageSettings.Margins.Top = 55;
			this.DefaultPageSettings.Margins.Bottom = 55;
			this.DefaultPageSettings.Margins.Left = 55;
			this.DefaultPageSettings.Margins.Right = 55;
		}

		/// <summary>
		/// Disposes the elements from this report
		/// </summary>
		public void Dispose()
		{
			// Disposes the font even when a caller assigned it, so a font shared elsewhere must
			// not be passed to DefaultFont.
			this.DefaultFont.Dispose();
			this.mDocument.Dispose();
			this.Items.Dispose();
		}

		/// <summary>
		/// Titel van het document. Default title in header.
		/// </summary>
		public virtual string Title
		{
			get { return this.mTitle; }
			// DocumentName is what the print spooler and preview window show for the job.
			set { this.mTitle = value; this.mDocument.DocumentName = this.mTitle; }
		}

		/// <summary>
		/// Subtitel van het document. Default subtitel in header.
		/// </summary>
		public virtual string SubTitle
		{
			get { return this.mSubTitle; }
			set { this.mSubTitle = value; }
		}

		/// <summary>
		/// Default Font gebruikt bij het printen van tekst.
		/// Zal door ReportGroup en ReportText objecten kunnen worden overschreven.
		/// </summary>
		public virtual Font DefaultFont
		{
			get { return this.mFont; }
			set { this.mFont = value; }
		}

		/// <summary>
		/// Pagina setting via deze property
		/// </summary>
		public PageSettings DefaultPageSettings
		{
			get { return this.mDocument.DefaultPageSettings;  }
		}

		/// <summary>
		/// Printer settings via deze property.
		/// </summary>
		public PrinterSettings PrinterSettings
		{
			get { return this.mDocument.PrinterSettings; }
		}

		/// <summary>
		/// Alle Report Items.
		/// </summary>
		public ReportItemCollection Items
		{
			get { return this.mItems; }
		}

		/// <summary>
		/// Toont een printpreview
		/// </summary>
		public virtual void Preview()
		{
			using (PrintPreviewDialog dialog = new PrintPreviewDialog())
				this.Preview(dialog);
		}

		/// <summary>
		/// Preview gebruik deze dialog
		/// </summary>
		/// <param name="dialog"></param>
		public virtual void Preview(PrintPreviewDialog dialog)
		{
			// The preview renders by printing, so without this reset a second preview would start
			// after the last row already printed.
			this.mCurrentReportRow = 0;
			this.mPage = 0;
			dialog.Document = this.mDocument;
			dialog.ShowDialog();
		}

		/// <summary>
		/// Printed het document direct met de "default" printer.
		/// </summary>
		public virtual void Print()
		{
			this.mCurrentReportRow = 0;
			this.mPage = 0;
			this.mDocument.Print();
		}

		/// <summary>
		/// Print het document met deze dialog
		/// </summary>
		/// <param name="dialog"></param>
		public virtual void Print(System.Windows.Forms.PrintDialog dialog)
		{
			this.mCurrentReportRow = 0;
			this.mPage = 0;
			dialog.Document = this.mDocument;
			if (dialog.ShowDialog() == DialogResult.OK)
			{
				this.mDocument.Print();
			}
		}

		/// <summary>
		/// Handelt het printen van een pagina af, zal gebruist blijven door Report klasse.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="ev"></param>
		protected void PrintPage(object sender, PrintPageEventArgs ev)
		{
			// Incremented before the header is built, so the first page shows 1.
			this.mPage++;

			float Y = ev.MarginBounds.Top;

			OnNewPage(ev, ref Y);

			IReportItem RI;
			// The check is made before each item, so the last item on a page may run past the
			// bottom margin; it is never split or carried over.
			while (Y < ev.MarginBounds.Bottom && this.mCurrentReportRow < this.Items.Count)
			{
				RI = this.Items[this.mCurrentReportRow];
				// Advancing before printing means an item that overruns the page is still treated
				// as done and is not repeated on the next page.
				this.mCurrentReportRow++;
				Y += RI.Print(ev, ev.MarginBounds.Left, Y, this.DefaultFont);
			}

			// does this page need more
			ev.HasMorePages = (this.mCurrentReportRow < this.Items.Count);
		}

		/// <summary>
		/// Genereert een header bij elke nieuwe pagina.
		/// </summary>
		/// <param name="ev"></param>
		protected void OnNewPage(PrintPageEventArgs ev, ref float y)
		{
			// The header items are created anew on every page and disposed, with their bold font
			// and border pen, once they are drawn.
			ReportItemCollection Group = new ReportItemCollection();

			// Right is the width reserved for the page number and date values; Left places their
			// labels that far from the right margin edge.
			int Right = 140;
			int Left  = ev.MarginBounds.Width - Right;

			// header;
			ReportGroup Header = new ReportGroup(0, this.Width, 40);
			Header.BorderPen = new Pen(Brushes.Black, 2);
			Header.FixedTop = false;
			Group.Add(Header);
			// An empty 10 unit group gives spacing between the header box and the body.
			Group.Add(new ReportGroup(10));

			// Regel 1
			ReportGroup Row = new ReportGroup(4);
			Header.Items.Add(Row);

			// Regel 1
			Row = new ReportGroup();
			Header.Items.Add(Row);
			ReportText Title = new ReportText(this.Title, 5);
			Title.Font = new Font(this.DefaultFont.FontFamily, this.DefaultFont.Size, FontStyle.Bold);
			Row.Items.Add(Title);
			Row.Items.Add(new ReportText("Page :", Left));
			ReportText page = new ReportText(this.mPage.ToString(), Left, Right);
			page.Alignment = HorizontalAlignment.Right;
			Row.Items.Add(page);

			// Regel 2
			Row = new ReportGroup();
			Header.Items.Add(Row);
			Row.Items.Add(new ReportText(this.SubTitle, 20));
			Row.Items.Add(new ReportText("Date :", Left));
			System.Globalization.CultureInfo ci = System.Globalization.CultureInfo.CurrentCulture;
			ReportText date = new ReportText(DateTime.Today.ToString(ci.DateTimeFormat.ShortDatePattern), Left, Right);
			date.Alignment = HorizontalAlignment.Right;
			Row.Items.Add(date);

			// voorlopig Report en items text addresseren.
			if (NewPage != null)
			{
				NewPage(this, Group, this.mPage);
			}

			// Each header item advances y, so the body starts below whatever the NewPage handlers
			// added.
			foreach (IReportItem RI in Group)
			{
				y += RI.Print(ev, ev.MarginBounds.Left, y, DefaultFont);
			}
			Group.Dispose();
		}

		/// <summary>
		/// Benodigd voor het tonen van Header en Footer in preview modus
		/// </summary>
		public float Width
		{
			// Printable width from the default page settings, not from the page being printed, so
			// per-page setting changes are not reflected.
			get { return this.mDocument.DefaultPageSettings.Bounds.Width - this.mDocument.DefaultPageSettings.Margins.Right - this.mDocument.DefaultPageSettings.Margins.Left; }
		}
	}
}
