using System.Drawing;
using System.Drawing.Printing;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Basis klasse voor alle Report items.
	/// </summary>
	public abstract class ReportItemBase
	{
		/// <summary>
		/// Shared geometry and decoration for text and groups; coordinates are relative to the x
		/// passed in by the parent.
		/// </summary>
		private float mLeft = 0;
		private float mWidth = 0;
		private float mHeigth = 0;
		private Brush mBackColor = Brushes.Transparent;
		/// <summary>
		/// Margin insets the contents from the background and border rectangle; it does not add to
		/// Width or Heigth given by the caller.
		/// </summary>
		public Margins Margin = new Margins(0, 0, 0, 0);
		private Pen mBorderPen = null;
		private Font mFont = null;

		/// <summary>
		/// Left : De eerste ReportItem moet 0 zijn, en kan daarna hoger worden (dus rechts op de strook) .
		/// Width : Als dit 0 is wordt de breedte bepaald op basis van de te printen tekst.
		/// </summary>
		public ReportItemBase(float left, float width, float height)
		{
			this.Left  = left;			
			this.Width = width;			
			this.Heigth = height;
		}

		/// <summary>
		/// Disposed alle gebruikte objecten.
		/// </summary>
		public virtual void Dispose()
		{
			// Pen and font are owned by the item and released with it, so they must not be shared
			// between items that are both disposed.
			if(this.BorderPen != null)
				this.BorderPen.Dispose();
			if(this.Font != null)
				this.Font.Dispose();
		}

		/// <summary>
		/// Begin positie van dit report item. (x as)
		/// Zal eerst binnen grouping worden gecorigeerd.
		/// </summary>
		public float Left 
		{
			get { return this.mLeft; }
			set { this.mLeft = value; }
		}

		/// <summary>
		/// Breedte van het report item. (x as)
		/// </summary>
		public float Width  
		{
			get { return this.mWidth; }
			set { this.mWidth = value; }
		}

		/// <summary>
		/// Hoogte van het report item. (y as)
		/// </summary>
		public float Heigth 
		{
			get { return this.mHeigth; }
			set { this.mHeigth = value; }
		}
			
		/// <summary>
		/// Achtergrond.
		/// </summary>
		public Brush BackColor
		{
			get { return this.mBackColor; }
			set { this.mBackColor = value; }
		}

		/// <summary>
		/// Border om een ReportGroup of ReportText heen.
		/// </summary>
		public Pen BorderPen
		{
			get { return this.mBorderPen; }
			set { this.mBorderPen = value; }
		}

		/// <summary>
		/// Loopt door alle ReportItems heen.
		/// </summary>
		/// <param name="ev"></param>
		/// <param name="x"></param>
		/// <param name="y"></param>
		/// <param name="font"></param>
		/// <returns></returns>
		protected float Print(PrintPageEventArgs ev, float x, float y, Font font)
		{
			// Left is an offset from the parent position, not an absolute page coordinate.
			x = this.Left + x;

			// Compared by reference, so only the shared Brushes.Transparent instance skips the
			// fill.
			if (this.BackColor != Brushes.Transparent)
				ev.Graphics.FillRectangle(this.BackColor, x, y, this.Width, this.Heigth);

			if (this.BorderPen != null)
				ev.Graphics.DrawRectangle(this.BorderPen, x, y, this.Width, this.Heigth);
			
			// Returns only the declared height; subclasses supply any measured height themselves.
			return this.Heigth;
		}

		/// <summary>
		/// Font om tekst in op te maken.
		/// </summary>
		public Font Font
		{
			get { return this.mFont; }
			set { this.mFont = value; }
		}
	}
}
