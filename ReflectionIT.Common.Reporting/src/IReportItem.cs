using System;
using System.Drawing;
using System.Drawing.Printing;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Dit zijn alle Report elementen.
	/// </summary>
	public interface IReportItem : IDisposable
	{
		/// <summary>
		/// Draws at x and y and returns how far y should advance.
		/// </summary>
		float Print(PrintPageEventArgs ev, float x, float y, Font font);
	}
}
