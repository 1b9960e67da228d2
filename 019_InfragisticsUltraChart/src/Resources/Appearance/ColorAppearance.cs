/*
 * Stores a chart's colour settings: colour model, scaling, begin and end colours, grayscale, alpha
 * and an optional custom palette. Both constructors and every setter raise the inherited dirty
 * flag, and the setters then call UpdateAll, so any change is visible to whatever later reads that
 * flag. Each property has a ShouldSerialize test against its DefaultConstants value, and
 * ShouldSerialize ORs them all. A palette assigned with named colours is rewritten entry by entry
 * through ColorTranslator.FromHtml. ToString builds a short label from the model, scaling and
 * grayscale settings.
 */
using System.ComponentModel;
using System.Web.UI;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System;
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


using Infragistics.Shared.Serialization;

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class ColorAppearance : ChartAppearance
	{
		#region Fields

		ColorModels colorModel = DefaultConstants.DefaultColorModel;
		ColorScaling colorScaling = ColorScaling.None;
		Color colorStart = DefaultConstants.DefaultColorStart;
		Color colorEnd = DefaultConstants.DefaultColorEnd;
		bool grayscale = DefaultConstants.DefaultColorGrayscale;
		byte alpha = DefaultConstants.DefaultColorAlpha;
		/// <summary>
		/// Starts as a single entry holding Color.Empty, which ShouldSerializeCustomPalette treats
		/// the same as having no palette.
		/// </summary>
		Color [] palette = new Color[1];

		#endregion Fields

		#region Constructors

		public ColorAppearance()
		{
			// Raised here as well as in every setter, so a new instance always begins dirty.
			this.dirty = true;
		}

		public ColorAppearance(IChartComponent component) : base(component)
		{
			this.dirty = true;
		}

		#endregion Constructors

		#region Properties

		[LocalizedDescription("SR_62")
		,NotifyParentProperty(true)
		]
		public ColorModels ModelStyle
		{
			get 
			{
				return this.colorModel;
			}
			set 
			{
				this.colorModel = value;
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeModelStyle() { return this.colorModel != DefaultConstants.DefaultColorModel; }

		[LocalizedDescription("SR_63")
		,NotifyParentProperty(true)
		]
		public ColorScaling Scaling
		{
			get 
			{
				return this.colorScaling;
			}
			set 
			{
				this.colorScaling = value;
				this.dirty = true;

				this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeScaling() { return this.colorScaling != DefaultConstants.DefaultColorScaling; }

		[LocalizedDescription("SR_64")
		,NotifyParentProperty(true)
		]
		public Color ColorBegin
		{
			get { return this.colorStart; }
			set 
			{
				this.colorStart = value;
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeColorBegin() { return this.colorStart != DefaultConstants.DefaultColorStart; }

		[LocalizedDescription("SR_65")
		,NotifyParentProperty(true)
		]
		public Color ColorEnd
		{
			get { return this.colorEnd; }
			set 
			{
				this.colorEnd = value;
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeColorEnd() { return this.colorEnd != DefaultConstants.DefaultColorEnd; }

		[LocalizedDescription("SR_66")
		,NotifyParentProperty(true)
		]
		public bool Grayscale
		{
			get { return this.grayscale; }
			set 
			{
				this.grayscale = value;
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeGrayscale() { return this.grayscale != DefaultConstants.DefaultColorGrayscale; }

		[LocalizedDescription("SR_67")
		,NotifyParentProperty(true)
		,Editor(typeof(OpacityEditor), typeof(UITypeEditor))
		]
		public byte AlphaLevel
		{
			get { return this.alpha; }
			set 
			{
				this.alpha = value;
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeAlphaLevel() { return this.alpha != DefaultConstants.DefaultColorAlpha; }
		// Palette

		// Array
		[LocalizedDescription("SR_68")
		,NotifyParentProperty(true)
		,TypeConverter(typeof(CollectionConverter))
		,Browsable(false)
		,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
		]
		public Color[] CustomPalette
		{
			get { return this.palette; }
			set 
			{
				// Null clears the palette; otherwise the caller's array reference itself is kept,
				// and ConvertPaletteFromNameToRGBForWeb writes into that same array.
				if ( value != null )
				{
					this.palette = value;
					// Only the first entry decides whether conversion runs. A palette whose first
					// colour is named has all its non-known entries converted, while one starting
					// with an ARGB colour is left untouched even if later entries are named.
					if ( value[0].IsNamedColor )
						this.ConvertPaletteFromNameToRGBForWeb();
				}
				else
				{
					this.palette = null;
				}
				this.dirty = true;

                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeCustomPalette() 
		{ 
			// Example: new Color[1] holding Color.Empty gives false, null gives false, and a
			// one-entry array holding Color.Red gives true.
			if ( this.palette == null )
				return false;
			if ( this.palette.Length == 1 && this.palette[0] == System.Drawing.Color.Empty )
				return false;
			return true;
		}

		#endregion Properties

		#region Methods

        #region SerializationHelper

        [EditorBrowsable(EditorBrowsableState.Never)]
        public bool ShouldSerialize() 
		{
			// True as soon as any one of the seven colour settings differs from its default.
			return ShouldSerializeAlphaLevel() || ShouldSerializeColorBegin() || ShouldSerializeColorEnd() ||
				ShouldSerializeCustomPalette() || ShouldSerializeGrayscale() || ShouldSerializeModelStyle() || 
				ShouldSerializeScaling();    
		}

        #endregion SerializationHelper

		private void ConvertPaletteFromNameToRGBForWeb()
		{
				// Known colours such as Red keep their identity. Any other entry with a name is
				// replaced in place by the colour that ColorTranslator.FromHtml parses from that
				// name.
				for ( int i = 0; i < this.palette.Length; i ++ )
				{
					if ( this.palette[i].Name != null && ! this.palette[i].IsKnownColor )
					{
						this.palette[i] = ColorTranslator.FromHtml(this.palette[i].Name.ToString());
					}
				}

		}

		public override string ToString()
		{
			string result = "";

			// Models without a case here leave the label empty, and the scaling and grayscale
			// parts are then appended to that empty text.
			switch (this.colorModel)
			{
				case ColorModels.Logarithmic:
					result = SR.GetString("SR_ColorModel_Logarithmic");
					break;
				case ColorModels.DataArea:
					result = SR.GetString("SR_DataArea");
					break;
				case ColorModels.Exponential_CustomB:
					result = SR.GetString("SR_ColorMode_Exponential_CustomB");
					break;
				case ColorModels.Logarithmic_CustomB:
					result = SR.GetString("SR_ColorModel_Logarithmic_CustomB");
					break;

				case ColorModels.CustomSkin:
					result = SR.GetString("SR_CustomSkin");
					break;
			}

			// Scaling is added by its enum name rather than a resource string, while grayscale
			// uses a resource string.
			if ( this.Scaling != DefaultConstants.DefaultColorScaling )
                result = result + ", " + this.Scaling.ToString();
			if ( this.grayscale )
                result = result + ", " + SR.GetString("SR_RenderGrayScale");

			return result;
		}

		#endregion Methods
	}
}
