using System.Drawing;
using System.Drawing.Printing;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Negeert de default of group font als het zelf wel een font object heeft.
	/// Hierdoor kan er voor kolom layout gebruikt gemaakt worden om op een zelfde Y positie 
	///   meerder ReportItems altijd op een zelfde mLeft positie te printen.
	/// </summary>
	public class ReportGroup : ReportItemBase, IReportItem
	{
		/// <summary>
		/// Voor autowidth ReportItems, te gebruiken in een ReportGroup.
		/// </summary>
		public ReportGroup() : this(0, 0, 0) {}

		/// <summary>
		/// Voor autowidth ReportItems, te gebruiken in een ReportGroup.
		/// </summary>
		public ReportGroup(float heigth) : this(0, 0, heigth) {}

		/// <summary>
		/// Alle elementen welke moeten worden geprint.
		/// </summary>
		protected ReportItemCollection mItems = new ReportItemCollection();
		private bool mFixedTop = true;

		/// <summary>
		/// Init.
		/// </summary>
		/// <param name="left"></param>
		/// <param name="width"></param>
		/// <param name="height"></param>
		public ReportGroup(float left, float width, float height) : base(left, width, height) {}

		/// <summary>
		/// Dispose alle IReportItems in deze collectie.
		/// </summary>
		public override void Dispose() 
		{ 
			this.Items.Dispose();

			base.Dispose();
		}

		/// <summary>
		/// Wordt eerste element altijd geplaatst in de kolom, ongewacht hierboven staande elementen.
		/// Of wordt er onder de vorige elementen doorgeschreven.
		/// </summary>
		public bool FixedTop
		{
			get { return this.mFixedTop; }
			set { this.mFixedTop = value; }
		}

		/// <summary>
		/// Alle items aan deze group.
		/// </summary>
		public ReportItemCollection Items
		{
			get { return this.mItems; }
		}

		/// <summary>
		/// Print de 
		/// </summary>
		/// <param name="ev"></param>
		/// <param name="x"></param>
		/// <param name="y"></param>
		/// <param name="font"></param>
		/// <returns></returns>
		float IReportItem.Print(PrintPageEventArgs ev, float x, float y, Font font)
		{
			// Children inherit this group font unless they set their own.
			if (this.Font != null)
				font = this.Font;

			Print(ev, x, y, font);

            float tHeigth = 0;
			// Starting from the group's own height makes it a minimum, so an empty group still
			// advances the page by its height.
			float tMaxHeigth = this.Heigth;

			y += this.Margin.Top;
			x += this.Margin.Left;

			foreach (IReportItem RI in this.Items)
			{
				// Left is added again on top of the x given to the base Print, so child offsets
				// are relative to this group's left.
				tHeigth = RI.Print(ev, x + this.Left, y, font);

				if (!this.FixedTop)
					y += tHeigth;

				// The result is the tallest single child, not the sum; with FixedTop false the
				// stacked rows exceed it, which is why the header sets a fixed height of 40.
				if (tHeigth > tMaxHeigth)
					tMaxHeigth = tHeigth;
			}

			return tMaxHeigth;
		}
	}
}
