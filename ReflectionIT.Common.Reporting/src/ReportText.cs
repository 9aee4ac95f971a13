using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Negeert de default of group font als het zelf wel een font object heeft.
	/// </summary>
	public class ReportText : ReportItemBase, IReportItem
	{
		private string mText = null;
		private Brush mForeColor = Brushes.Black;
		private HorizontalAlignment mAlignment = HorizontalAlignment.Left;

		public ReportText(string text, float left) : this(text, left, 0) { }
		public ReportText(string text, float left, float width) : this(text, left, width, 0) { }

		/// <summary>
		/// Heigth : Als dit 0 is wordt de hoogte bepaald op basis van de hoogte van de te printen tekst.
		/// </summary>
		public ReportText(string text, float left, float width, float heigth) : base(left, width, heigth) 
		{
			this.Text = text;
		}

		/// <summary>
		/// Te printen tekst.
		/// </summary>
		public string Text
		{
			get { return this.mText; }
			set { this.mText = value; }
		}

		public Brush ForeColor
		{
			get { return this.mForeColor; }
			set { this.mForeColor = value; }
		}

		public HorizontalAlignment Alignment
		{
			get { return this.mAlignment; }
			set { this.mAlignment = value; }
		}

		/// <summary>
		/// Zero Heigth or Width means measure automatically; these are filled in only for drawing
		/// and restored afterwards, so the next page measures again.
		/// </summary>
		float IReportItem.Print(PrintPageEventArgs ev, float x, float y, Font font)
		{
			// gebruikt eigen font als deze is gespecificeerd.
			if (this.Font != null)
				font = this.Font;

			// Onthouden of de hoogte automatisch bepaald wordt.
			bool isFirst = (this.Heigth == 0);

			// Geen hoogte dus bepalen aan nodig.
			if (this.Heigth == 0)
				this.Heigth = font.GetHeight(ev.Graphics) + this.Margin.Top + this.Margin.Bottom;
			
			// resulterend teruggegeven aan RI.Print(...)
			float tHeigth = this.Heigth;
			
			// Keeps the caller's width: 0 for auto width.
			float tWidth = this.Width;
			// Geen breedte dus bepalen aan de tekst nodig.
			if (tWidth == 0)
				this.Width = ev.Graphics.MeasureString(this.Text, font).Width + this.Margin.Left + this.Margin.Right;
			
			Print(ev, x, y, font);

			// rectangle waarin tekst wordt geplaats, rectangle+margin.left/right is gelijk aan Width;
			// with no width given it is zero wide, which DrawString takes as no limit.
			RectangleF r = new RectangleF(this.Left + x + this.Margin.Left, 
				y + this.Margin.Top, 
				tWidth == 0 ? 0 : tWidth - this.Margin.Right, 
				this.Heigth - this.Margin.Bottom);

			// geen printing buiten marge
			if (r.Right <= ev.MarginBounds.Right)
			{
				StringFormat SF = new StringFormat();

				// Allignment mogelijkheden rechts en gecentreerd, anders links.
				if (this.Alignment == HorizontalAlignment.Center)
					SF.Alignment = StringAlignment.Center;
				
				if (this.Alignment == HorizontalAlignment.Right)
					SF.Alignment = StringAlignment.Far;
				
				ev.Graphics.DrawString(this.Text, font, this.ForeColor, r, SF);
				SF.Dispose();
			}

			if (isFirst)
				this.Heigth = 0;

			// Restores the caller's width so auto width is measured again for different text or
			// fonts.
			this.Width = tWidth;

			return tHeigth;
		}	
	}
}
