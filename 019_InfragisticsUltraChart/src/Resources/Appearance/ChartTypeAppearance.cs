namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for ChartTypeAppearance.
	/// </summary>
	public abstract class ChartTypeAppearance : ChartAppearance
	{
		#region Constructors and Destructors

		/// <summary>
		/// Used when no chart exists yet; attach one later with SetComponent.
		/// </summary>
		public ChartTypeAppearance() : base()
		{
		}

		/// <summary>
		/// Constructor for ChartTypeAppearance
		/// </summary>
		/// <param name="component">not required, pass null</param>
		public ChartTypeAppearance(IChartComponent component) : base(component)
		{
		}

		#endregion

		#region Methods and Properties

		/// <summary>
		/// Copy all properties from the passed in ChartTypeAppearance object to this appearance
		/// </summary>
		/// <param name="copy">ChartTypeAppearance object</param>
		public virtual void CopyProperties(ChartTypeAppearance copy)
		{
			
		}

		/// <summary>
		/// Text shown for the object in a property grid.
		/// </summary>
		public override string ToString()
		{
			return SR.GetString("SR_61");
		}

		#endregion
	}
}
