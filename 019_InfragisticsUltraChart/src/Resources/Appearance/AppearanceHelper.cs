using System.Reflection;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for AppearanceHelper.
	/// </summary>
	public abstract class AppearanceHelper : ChartAppearance
	{
		/// <summary>
		/// Object that owns this one and is written back through the property named by
		/// appearanceProperty.
		/// </summary>
		protected ChartAppearance parentAppearance = null;
		protected string appearanceProperty = "";

		/// <summary>
		/// Constructor for the AppearanceHelper class
		/// </summary>
		public AppearanceHelper()
		{
		}

		/// <summary>
		/// The property name must match a public property on the parent exactly, or
		/// UpdateParentProperty does nothing.
		/// </summary>
		public AppearanceHelper(ChartAppearance parent, string propertyName)
		{
			parentAppearance = parent;
			appearanceProperty = propertyName;
		}

		/// <summary>
		/// set the parent appearance object
		/// </summary>
		/// <param name="parent">parent object</param>
		public void SetParentAppearance(ChartAppearance parent)
		{
			parentAppearance = parent;
		}

		/// <summary>
		/// Set the parent property name for this appearance object
		/// </summary>
		/// <param name="propertyName">property name</param>
		public void SetParentProperty(string propertyName)
		{
			appearanceProperty = propertyName;
		}

		/// <summary>
		/// Helper method to update the parent with this appearance object.
		/// </summary>
		internal void UpdateParentProperty()
		{
			// Reassigns this object to the parent property through reflection, so the parent's
			// setter runs again and redraws the chart.
			if (parentAppearance != null)
			{
				PropertyInfo pi = parentAppearance.GetType().GetProperty(appearanceProperty);
				// A missing parent or an unknown property name is ignored silently instead of
				// throwing.
				if (pi != null)
				{
					pi.SetValue(parentAppearance, this, null);
				}
			}
		}
	}
}
