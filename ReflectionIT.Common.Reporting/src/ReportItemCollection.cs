using System;
using System.Collections;

namespace ReflectionIT.Common.Reporting
{
	/// <summary>
	/// Generieke collection van IReportItem instanties
	/// </summary>
	public class ReportItemCollection : IEnumerable, IDisposable
	{
		/// <summary>
		/// Untyped storage; Add only accepts IReportItem, so the casts in the indexer and Dispose
		/// hold.
		/// </summary>
		protected System.Collections.ArrayList mItems = new System.Collections.ArrayList();

		public void Dispose()
		{
			// Disposes each item but keeps them in the list; Clear does not dispose.
			foreach(IReportItem RI in this)
				RI.Dispose();			
		}

		/// <summary>
		/// Toevoegen IReportItem instantie
		/// </summary>
		/// <param name="Item"></param>
		public void Add(IReportItem Item)
		{
			this.mItems.Add(Item);
		}

		/// <summary>
		/// Aantal IReportItems die geprint gaan worden.
		/// </summary>
		public int Count 
		{
			get { return this.mItems.Count; }
		}

		/// <summary>
		/// Indexed access.
		/// </summary>
		public IReportItem this[int index]
		{ 
			get{ return ((IReportItem)this.mItems[index]); } 
		} 

		public System.Collections.IEnumerator GetEnumerator()
		{
			return this.mItems.GetEnumerator();
		}

		public void Clear()
		{
			this.mItems.Clear();
		}
	}
}
