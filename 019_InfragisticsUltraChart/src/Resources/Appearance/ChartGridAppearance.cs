/*
 * Holds the appearance of a chart's grid: one AxisAppearance each for X, Y and Z, plus a back
 * colour. The component-aware constructor builds the three axes bound to that component with their
 * axis numbers. Each axis setter re-binds whatever object it receives to the same component and
 * axis slot before calling UpdateAll. The Reset methods pass null through those setters, and
 * ShouldSerialize combines the three per-axis tests with the back colour test.
 */
using System.ComponentModel;
using System.Web.UI;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Styles;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.Shared;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;


using Infragistics.UltraChart.Data;
using Infragistics.Shared.Serialization;

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class ChartGridAppearance : ChartTypeAppearance
	{
		AxisAppearance	axisX;
		AxisAppearance	axisY;
		AxisAppearance	axisZ;
		/// <summary>
		/// Starts at DefaultGrid3DxyPlaneColor, the same constant that ShouldSerializeBackColor
		/// compares against and ResetBackColor restores.
		/// </summary>
		Color backColor = DefaultConstants.DefaultGrid3DxyPlaneColor;

		/// <summary>
		/// Builds the axes without a component or axis number; assigning them through the X, Y and
		/// Z setters is what sets both.
		/// </summary>
		public ChartGridAppearance()
		{
            axisX = new AxisAppearance();
            axisY = new AxisAppearance();
            axisZ = new AxisAppearance();
		}

		public ChartGridAppearance(IChartComponent component) : base(component)
		{
			axisX = new AxisAppearance(component, AxisNumber.X_Axis);
			axisY = new AxisAppearance(component,AxisNumber. Y_Axis);
			axisZ = new AxisAppearance(component, AxisNumber.Z_Axis);
		}

		[LocalizedDescription("SR_58")
		,TypeConverter(typeof(ExpandableObjectConverter))
		,NotifyParentProperty(true)
		,PersistenceMode(PersistenceMode.InnerProperty)
		,DesignerSerializationVisibility(DesignerSerializationVisibility.Content)
		]
		public AxisAppearance X 
		{
			set
			{
				// A null value, as sent by ResetX, is replaced by a new axis bound to this
				// component as the X axis, so this setter never stores null.
				if (value == null)
					value = new AxisAppearance(this.component, AxisNumber.X_Axis);

				axisX = value;
				// Stamping the axis number and component onto the incoming object re-tags an
				// AxisAppearance taken from another slot or chart as X. The caller's object itself
				// is changed, not a copy.
				axisX.SetAxisNumber(AxisNumber.X_Axis);
				axisX.SetComponent(this.component);

				this.UpdateAll(false, true);
			}
			get
			{
				return axisX;
			}
		}

		protected bool ShouldSerializeX()
		{
			// Delegates to the axis itself, so X is written only when some setting inside that
			// axis differs from its defaults.
			return axisX.ShouldSerialize();
		}

		public void ResetX() 
		{
			this.X = null;
		}

		[LocalizedDescription("SR_59")
		,TypeConverter(typeof(ExpandableObjectConverter))
		,NotifyParentProperty(true)
		,PersistenceMode(PersistenceMode.InnerProperty)
		,DesignerSerializationVisibility(DesignerSerializationVisibility.Content)
		]
		public AxisAppearance Y 
		{
			set
			{
				// Same null handling as X, with Y_Axis as the slot that is stamped onto the value.
				if (value == null)
					value = new AxisAppearance(this.component, AxisNumber.Y_Axis);

				axisY = value;
				axisY.SetAxisNumber(AxisNumber.Y_Axis);
				axisY.SetComponent(this.component);

				this.UpdateAll(false, true);
			}
			get
			{
				return axisY;
			}
		}

		protected bool ShouldSerializeY()
		{
			return axisY.ShouldSerialize();
		}

		public void ResetY() 
		{
			this.Y = null;
		}

		[LocalizedDescription("SR_60")
		,TypeConverter(typeof(ExpandableObjectConverter))
		,NotifyParentProperty(true)
		,PersistenceMode(PersistenceMode.InnerProperty)
		,DesignerSerializationVisibility(DesignerSerializationVisibility.Content)
		]
		public AxisAppearance Z 
		{
			set
			{
				// Same null handling as X, with Z_Axis as the slot that is stamped onto the value.
				if (value == null)
					value = new AxisAppearance(this.component, AxisNumber.Z_Axis);

				axisZ = value;
				axisZ.SetAxisNumber(AxisNumber.Z_Axis);
				axisZ.SetComponent(this.component);

				this.UpdateAll(false, true);
			}
			get
			{
				return axisZ;
			}
		}

		protected bool ShouldSerializeZ()
		{
			return axisZ.ShouldSerialize();
		}

		public void ResetZ() 
		{
			this.Z = null;
		}

		[LocalizedDescription("SR_186")
		,NotifyParentProperty(true)
		]
		public Color BackColor
		{
			get { return this.backColor; }
			set
			{
				this.backColor = value;
				this.UpdateAll(false, true);
			}
		}

		protected bool ShouldSerializeBackColor()	{ return this.BackColor != DefaultConstants.DefaultGrid3DxyPlaneColor; }
		public void ResetBackColor() {this.BackColor = DefaultConstants.DefaultGrid3DxyPlaneColor;}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// BackColor is part of this test. A grid whose only change is its back colour
			// reports true here.
			return ShouldSerializeX() || ShouldSerializeY() || ShouldSerializeZ() || ShouldSerializeBackColor();     
		}

		public override string ToString()
		{
			return SR.GetString("SR_57");
		}
	}
}
