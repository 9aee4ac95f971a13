using System.Drawing.Printing;
using System.Drawing;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Horizontale lijn.
	/// </summary>
	public class ReportHorizontalLine : IReportItem
	{
		private float mLeft = 0;
		private float mWidth = 0;
		private float mHeigth = 0;

		/// <summary>
		/// Horizontale lijn.
		/// Breedte 1px
		/// </summary>
		/// <param name="left"></param>
		/// <param name="width"></param>
		public ReportHorizontalLine(float left, float width) : this(left, width, 1) { }
        
		/// <summary>
		/// The pen is owned by the line and released in Dispose, so replacing it with a shared pen
		/// ties its lifetime to this item.
		/// </summary>
		public Pen Pen = new Pen(Brushes.Black, 1);

		/// <summary>
		/// Horizontale lijn.
		/// </summary>
		/// <param name="left"></param>
		/// <param name="width"></param>
		/// <param name="height"></param>
		public ReportHorizontalLine(float left, float width, float height)
		{
			this.Left   = left;			
			this.Width  = width;			
			this.Heigth = height;
		}
		
		/// <summary>
		/// Disposed alle gebruikte objecten.
		/// </summary>
		public virtual void Dispose()
		{
			this.Pen.Dispose();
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

		float IReportItem.Print(PrintPageEventArgs ev, float x, float y, Font font)
		{
			float x1 = this.Left + x;
			float x2 = x1 + this.Width;

			// Horizontal from Left to Left plus Width, ignoring the font.
			ev.Graphics.DrawLine(this.Pen, x1, y, x2, y);

			// Returning Heigth rather than zero leaves room so the next item does not overlap the
			// line.
			return this.Heigth;
		}
	}
}
