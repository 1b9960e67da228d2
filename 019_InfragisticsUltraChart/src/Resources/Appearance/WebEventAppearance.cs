using System;
using System.ComponentModel;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Serializers;
using System.Web.UI.WebControls;

namespace Infragistics.UltraChart.Resources.Appearance
{
	#region WebEventAppearance
	/// <summary>
	/// Class used for associating strings of script executed via clientside events.
	/// </summary>
	public class WebEventAppearance : ChartAppearance
	{
		/// <summary>
		/// Starts empty, and the setters turn null into an empty string, so the Length checks in
		/// this class never see null.
		/// </summary>
		private string OverListener = "";
		private string OutListener  = "";
		private string ClickListener= "";

		/// <summary>
		/// Constructor
		/// </summary>
		public WebEventAppearance()	: base()
		{
			
		}

		/// <summary>
		/// Gets or sets the function name used for mouseover listener
		/// </summary>
		[NotifyParentProperty(true),
		LocalizedDescription("SR_147")]
		public string ClientOnMouseOver
		{
			// The value is stored and returned as given; nothing here checks or escapes the
			// script.
			get { return OverListener; }
			set 
			{ 
				if ( value == null )
					value = "";
				OverListener = value;
			}
		}


		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeClientOnMouseOver()
		{
			// The default is the empty string, so any non-empty value counts as changed.
			return OverListener.Length > 0;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetClientOnMouseOver()
		{
			// Writes the field directly, so no update is raised, just as the setter raises none.
			OverListener = "";
		}

		/// <summary>
		/// Gets or sets the function name used for mouseout listener
		/// </summary>
		[NotifyParentProperty(true),
		LocalizedDescription("SR_147")]
		public string ClientOnMouseOut
		{
			get { return OutListener; }
			set 
			{ 
				if ( value == null )
					value = "";
				OutListener = value;
			}
		}


		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeClientOnMouseOut()
		{
			return OutListener.Length > 0;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetClientOnMouseOut()
		{
			OutListener = "";
		}

		/// <summary>
		/// Gets or sets the function name used for mouseclick listener
		/// </summary>
		[NotifyParentProperty(true),
		LocalizedDescription("SR_147")]
		public string ClientOnMouseClick
		{
			get { return ClickListener; }
			set 
			{ 
				if ( value == null )
					value = "";
				ClickListener = value;
			}
		}


		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeClientOnMouseClick()
		{
			return ClickListener.Length > 0;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetClientOnMouseClick()
		{
			ClickListener = "";
		}

		/// <summary>
		/// Returns a string representation of this instance.
		/// </summary>
		/// <returns>String representation of the object.</returns>
		public override string ToString()
		{
			string map = "";
			// Example: with only the over and click listeners set to "f" and "g", the result is
			// "OVER(f) CLICK(g) ". Each entry keeps its trailing space.
			map += (OverListener.Length > 0) ? "OVER(" + OverListener + ") " : ""; 
			map += (OutListener.Length > 0) ? "OUT(" + OutListener + ") " : ""; 
			map += (ClickListener.Length > 0) ? "CLICK(" + ClickListener + ") " : ""; 
			// The fallback text is used only when none of the three listeners is set.
			if (map.Length < 1)
				map += SR.GetString("SR_18");
			return map;
		}

		/// <summary>
		/// This is used by the controller to determine whether the object
		/// has changed and it needs to be serialized.
		/// </summary>
		/// <returns>true if this object has non-default data.</returns>
		public bool ShouldSerialize()
		{
			return ShouldSerializeClientOnMouseClick() ||
				ShouldSerializeClientOnMouseOut() ||
				ShouldSerializeClientOnMouseOver();
		}
	}
	#endregion // WebEventAppearance
}
