using System;
using System.ComponentModel;
using System.Data;
using Infragistics.UltraChart.Shared.Styles;
using System.Resources;
using System.Reflection;


namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for ChartAppearance.
	/// </summary>
	public abstract class ChartAppearance
	{
		/// <summary>
		/// Chart that UpdateAll redraws; when null, property setters only store values and nothing
		/// is redrawn.
		/// </summary>
		internal IChartComponent component = null;

		/// <summary>
		/// Flag kept only by SetDirty and read by IsDirty; nothing in this base class sets it when
		/// a property changes.
		/// </summary>
		protected bool dirty = false;
		/// <summary>
		/// Format with two placeholders, {0} for the minimum and {1} for the maximum; the
		/// constructors replace it with the string from SR.
		/// </summary>
		private string propOutOfRangeMsg = "The value of this property must be between {0} and {1}";

		/// <summary>
		/// While true, UpdateAll returns at once, so several properties can be set without a redraw
		/// after each one.
		/// </summary>
		protected bool noUpdate = false;

		/// <summary>
		/// Constructor for ChartAppearance class
		/// </summary>
		public ChartAppearance()
		{
			// Both constructors load the localized message; a subclass constructor that skips them
			// keeps the text above.
			propOutOfRangeMsg = SR.GetString("SR_189");
		}

		/// <summary>
		/// Constructor for ChartAppearance class for a particular chart
		/// </summary>
		/// <param name="component">Please set as null</param>
		public ChartAppearance(IChartComponent component)
		{
			this.component = component;
			propOutOfRangeMsg = SR.GetString("SR_189");
		}
		
		/// <summary>
		/// Attaches or replaces the chart after construction, for appearances built with the
		/// parameterless constructor.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public void SetComponent(IChartComponent component)
		{
			this.component = component;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool IsDirty()
		{
			return this.dirty;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public void SetDirty(bool dirty)
		{
			this.dirty = dirty;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public void SetNoUpdate(bool noUpdate)
		{
			this.noUpdate = noUpdate;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool GetNoUpdate()
		{
			return noUpdate;
		}

		/// <summary>
		/// Updates the chart for the appearance changes
		/// </summary>
		protected virtual void UpdateAll(bool resize, bool invalidate)
		{
			// No redraw while updates are suspended or before a chart is attached; the new value
			// is still stored by the caller.
			if (noUpdate || component == null)
				return;

			// Resize is for changes that alter layout, such as axis visibility or extent;
			// style-only changes pass false.
			if (resize)
			{
				component.ResizeAll();
			}

			if (invalidate)
			{
				// Invalidates at layer level rather than recomputing layout, which is cheaper when
				// only drawing changes.
				this.component.Invalidate(CacheLevel.LayerLevelCache);
			}
		}

		/// <summary>
		/// Looks up a string in the embedded string table of this assembly by resource name.
		/// </summary>
		internal string GetResourceString(string name)
		{
			System.Resources.ResourceManager manager = 
				new ResourceManager("Infragistics.UltraChart.Resources.UltraChartStringTable", Assembly.GetExecutingAssembly());

			if (manager != null)
			{
				return manager.GetString(name);
			}
			else
			{
				return SR.GetString("SR_55");
			}
		}
		/// <summary>
		/// Validates an appearance variable
		/// </summary>
		/// <param name="propName">Property name</param>
		/// <param name="propValue">Property value</param>
		/// <param name="minValue">Minimum value</param>
		/// <param name="maxValue">Maximum value</param>
		/// <exception cref="ArgumentOutOfRangeException">Value is invalid</exception>
		internal void ValidatePropertyInt(string propName, int propValue, int minValue, int maxValue)
		{
			// Both bounds are inclusive: with min 1 and max 10, the values 1 and 10 pass and 0 or
			// 11 throw.
			if (propValue < minValue || propValue > maxValue)
			{
				string message = string.Format(this.propOutOfRangeMsg, minValue, maxValue);
				// The exception carries the property name and the rejected value, so the designer
				// can show which setting failed.
				throw new System.ArgumentOutOfRangeException(propName, propValue, message);
			}
		}

		/// <summary>
		/// Validates an appearance variable
		/// </summary>
		/// <param name="propName">Property name</param>
		/// <param name="propValue">Property value</param>
		/// <param name="minValue">Minimum value</param>
		/// <param name="maxValue">Maximum value</param>
		/// <exception cref="ArgumentOutOfRangeException">Value is invalid</exception>
		internal void ValidatePropertyDouble(string propName, double propValue, double minValue, double maxValue)
		{
			// Inclusive bounds as in the int version; NaN fails both comparisons and is therefore
			// accepted.
			if (propValue < minValue || propValue > maxValue)
			{
				string message = string.Format(this.propOutOfRangeMsg, minValue, maxValue);
				throw new System.ArgumentOutOfRangeException(propName, propValue, message);
			}
		}

		public override string ToString()
		{
			return SR.GetString("SR_56");
		}
	}
}
