using System;
using System.Drawing;
using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for BorderAppearance.
	/// </summary>
	public class BorderAppearance : ChartAppearance
	{
		#region Member Variables
		/// <summary>
		/// The border color of the component
		/// </summary>
		private System.Drawing.Color			borderColor = DefaultConstants.DefaultBorderColor;

		/// <summary>
		/// The border line thickness
		/// </summary>
		private int								borderThickness = DefaultConstants.DefaultBorderThickness;

		/// <summary>
		/// Used to display Line Style information
		/// </summary>
		private LineStyle						lineStyle = new LineStyle();
		#endregion

		#region Constructor
		/// <summary>
		/// Default Constructor
		/// </summary>
		public BorderAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		public BorderAppearance( IChartComponent component ) : base( component )
		{
		}
		#endregion

		#region Public Attributes
		#region Color Property
		/// <summary>
		/// The color of the chart border
		/// </summary>
		[LocalizedDescription("SR_33")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color Color
		{
			get 
			{ 
				return this.borderColor; 
			}
			set
			{
				this.borderColor = value;
				UpdateAll( false, true);
			}
		}

		/// <summary>
		/// Determines if the Color needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColor() 
		{ 
			return this.Color != DefaultConstants.DefaultBorderColor; 
		}

		/// <summary>
		/// Resets the Color property
		/// </summary>
		public void ResetColor()
		{
			this.Color = DefaultConstants.DefaultBorderColor; 
		}
		#endregion // Color Property

		#region Thickness Property
		/// <summary>
		/// The thickness of the border of the chart
		/// </summary>
		[LocalizedDescription("SR_38")]
		[NotifyParentProperty(true)]
		[Editor(typeof(LineThicknessEditor), typeof(System.Drawing.Design.UITypeEditor))]
		public int Thickness
		{
			get
			{
				return this.borderThickness;
			}
			set
			{
				// Thickness runs from 0 up to the line thickness maximum, and a value of 0 is
				// shown as no border by ToString.
				ValidatePropertyInt("Thickness", value, 0, 
					DefaultConstants.DefaultLineLineThicknessMax);
				this.borderThickness = value;
				// Only thickness passes true as the first flag, because a change in border width
				// affects layout while colour and style changes only redraw.
				UpdateAll( true, true);
			}
		}

		/// <summary>
		/// Determines if the Thickness needs to be serialized
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeThickness()
		{
			return this.Thickness != DefaultConstants.DefaultBorderThickness;
		}

		/// <summary>
		/// Resets the Thickness property
		/// </summary>
		public void ResetThickness()
		{
			this.Thickness = DefaultConstants.DefaultBorderThickness;
		}
		#endregion // Thickness Property
		

		/// <summary>
		/// The Draw style for the line
		/// </summary>
		[Editor(typeof(LineStyleEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_39")]
		public LineDrawStyle DrawStyle
		{
			get
			{
				return lineStyle.DrawStyle;
			}
			set
			{
				lineStyle.DrawStyle = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property DrawStyle should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeDrawStyle()
		{
			return this.DrawStyle != DefaultConstants.DefaultBorderDrawStyle;
		}

		/// <summary>
		/// Resets the DrawStyle property
		/// </summary>
		public void ResetDrawStyle()
		{
			this.DrawStyle = DefaultConstants.DefaultBorderDrawStyle;
		}

		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			return ShouldSerializeColor()
				|| ShouldSerializeDrawStyle()
				|| ShouldSerializeThickness();
		}

		/// <summary>
		/// Override of the built in ToString to display a decent description
		/// for the indicated border
		/// </summary>
		/// <returns>String</returns>
		public override string ToString()
		{
			// A border thickness of zero or less is described by the same resource string used for
			// hidden labels; otherwise the text is built from the colour name and draw style, for
			// example "Black, Solid".
			if ( this.borderThickness <= 0 )
				return SR.GetString("SR_18");
			else
				return this.borderColor.Name + ", " + this.lineStyle.DrawStyle.ToString();
		}
		#endregion
	}
}
