using System;
using System.Drawing;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Designer-facing settings for scatter charts. Each setter calls UpdateAll(false, true) to
	/// push the change to the chart, and each setting is saved only when it differs from its
	/// default.
	/// </summary>
	public class ScatterChartAppearance : ChartTypeAppearance
	{
		private SymbolIcon icon	= DefaultConstants.DefaultScatterChartSymbolIcon;
		private SymbolIconSize iconSize = 
			DefaultConstants.DefaultScatterChartSymbolIconSize;
		private char character = DefaultConstants.DefaultScatterChartSymbol;
		private Font characterFont = DefaultConstants.DefaultScatterChartSymbolFont;
		private bool groupByColumn = 
			DefaultConstants.DefaultScatterChartUseGroupByColumn;
		private int groupByColumnNumber = 
			DefaultConstants.DefaultScatterChartGroupByColumn;
		private int columnX		= DefaultConstants.DefaultScatterChartColumnX;
		private int columnY		= DefaultConstants.DefaultScatterChartColumnY;
		/// <summary>
		/// Starts as false directly, not from a constant, yet ResetConnectWithLines restores
		/// DefaultScatterChartConnectWithLines.
		/// </summary>
		private bool connectWithLines = false;

		public ScatterChartAppearance() : base()
		{
		}

		/// <summary>
		/// Binds this appearance to a chart component. The parameterless constructor is used when
		/// the designer creates the object on its own.
		/// </summary>
		public ScatterChartAppearance(IChartComponent component) : base
			(component)
		{
		}


		#region Properties (not serialized)
		#region ConnectWithLines

		/// <summary>
		/// Sets or gets whether the chart should be connected with lines or not
		/// </summary>
		[LocalizedDescription("SR_127")]
		[NotifyParentProperty(true)]
		public bool ConnectWithLines
		{
			get
			{
				return connectWithLines;
			}
			set
			{
				connectWithLines = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns whether the ConnectWithLines property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeConnectWithLines()
		{
			// The value is compared against false rather than against
			// DefaultScatterChartConnectWithLines, so the property is saved only when it is true.
			return connectWithLines;
		}

		/// <summary>
		/// Resets the ConnectWithLines property to its default value
		/// </summary>
		public void ResetConnectWithLines()
		{
			// Writes the field directly, so unlike the other resets this one does not call
			// UpdateAll to refresh the chart.
			connectWithLines = DefaultConstants.DefaultScatterChartConnectWithLines;
		}

		#endregion ConnectWithLines
		#region Icon

		/// <summary>
		/// Sets / Gets the symbol icon of the chart. 
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_127")]
		public SymbolIcon Icon
		{
			get
			{
				return icon;
			}
			set
			{
				icon = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the Icon property should be serialized
		/// </summary>
		protected bool ShouldSerializeIcon()
		{
			return (icon != DefaultConstants.DefaultScatterChartSymbolIcon);
		}

		/// <summary>
		/// Resets the Icon property to its default value
		/// </summary>
		public void ResetIcon()
		{
			Icon = DefaultConstants.DefaultScatterChartSymbolIcon;
		}
		#endregion Icon
		#region IconSize

		/// <summary>
		/// Sets / Gets the size of the icon. 
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_128")]
		public SymbolIconSize IconSize
		{
			get
			{
				return iconSize;
			}
			set
			{
				iconSize = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the IconSize property should be serialized
		/// </summary>
		protected bool ShouldSerializeIconSize()
		{
			return (iconSize != 
				DefaultConstants.DefaultScatterChartSymbolIconSize);
		}

		/// <summary>
		/// Resets the IconSize property to its default value
		/// </summary>
		public void ResetIconSize()
		{
			IconSize = DefaultConstants.DefaultScatterChartSymbolIconSize;
		}
		#endregion IconSize
		#region Character

		/// <summary>
		/// Sets / Gets the character of the (hidden) symbol if "Icon" is set 
		/// to "Custom".
		/// This property can only be used when an instance of this class
		/// is assigned to the chart's "ChartType" property via the Visual
		/// Studio property browser. It cannot be used standalone, that means
		/// without the instance being assigned to "ChartType".
		/// </summary>
		[LocalizedDescription("SR_129")]
		[NotifyParentProperty(true)]
		public char Character
		{
			get
			{
				return character;
			}
			set
			{
				character = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the Character property should be serialized
		/// </summary>
		protected bool ShouldSerializeCharacter()
		{
			return (character != DefaultConstants.DefaultScatterChartSymbol);
		}

		/// <summary>
		/// Resets the Character property to its default value
		/// </summary>
		public void ResetCharacter()
		{
			Character = DefaultConstants.DefaultScatterChartSymbol;
		}
		#endregion Character
		#region CharacterFont

		/// <summary>
		/// Sets / Gets the font of the character of the hidden symbol
		/// if "Icon" is set to "Custom".
		/// This property can only be used when an instance of this class
		/// is assigned to the chart's "ChartType" property via the Visual
		/// Studio property browser. It cannot be used standalone, that means
		/// without the instance being assigned to "ChartType".
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_130")]
		public Font CharacterFont
		{
			get
			{
				return characterFont;
			}
			set
			{
				characterFont = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the CharacterFont property should be serialized
		/// </summary>
		protected bool ShouldSerializeCharacterFont()
		{
			// Throws if CharacterFont has been set to null, since Equals is called on the field.
			return (!characterFont.Equals(
				DefaultConstants.DefaultScatterChartSymbolFont));
		}

		/// <summary>
		/// Resets the CharacterFont property to its default value
		/// </summary>
		public void ResetCharacterFont()
		{
			// Assigns the shared default Font instance itself, with no copy, unlike the pie label
			// font reset.
			CharacterFont = DefaultConstants.DefaultScatterChartSymbolFont;
		}
		#endregion CharacterFont
		#region UseGroupByColumn

		/// <summary>
		/// Sets / Gets whether the chart uses its data group by series or 
		/// group by categories
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_131")]
		public bool UseGroupByColumn
		{
			get
			{
				return groupByColumn;
			}
			set
			{
				groupByColumn = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the UseGroupByColumn property should be serialized
		/// </summary>
		protected bool ShouldSerializeUseGroupByColumn()
		{
			return (groupByColumn != 
				DefaultConstants.DefaultScatterChartUseGroupByColumn);
		}

		/// <summary>
		/// Resets the UseGroupByColumn property to its default value
		/// </summary>
		public void ResetUseGroupByColumn()
		{
			UseGroupByColumn = DefaultConstants.DefaultScatterChartUseGroupByColumn;
		}
		#endregion UseGroupByColumn
		#region GroupByColumn

		/// <summary>
		/// Sets / Gets the number of the group by column (between 
		/// 0 and number of category columns).
		/// This property is only evaluated when the property
		/// "UseGroupByColumn" evaluates to "true".
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_132")]
		public int GroupByColumn
		{
			get
			{
				return groupByColumnNumber;
			}
			set
			{
				// Checked against DefaultColumnIndexMax only. Whether the index exists in the
				// bound data is not checked here.
				ValidatePropertyInt("GroupByColumn", value, 0, 
					DefaultConstants.DefaultColumnIndexMax);
				groupByColumnNumber = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the GroupByColumn property should be serialized
		/// </summary>
		protected bool ShouldSerializeGroupByColumn()
		{
			return (groupByColumnNumber != 
				DefaultConstants.DefaultScatterChartGroupByColumn);
		}

		/// <summary>
		/// Resets the GroupByColumn property to its default value
		/// </summary>
		public void ResetGroupByColumn()
		{
			GroupByColumn = DefaultConstants.DefaultScatterChartGroupByColumn;
		}
		#endregion GroupByColumn
		#region ColumnX

		/// <summary>
		/// Sets / Gets the number of the column representing the X axis 
		/// (between 0 and number of value columns).
		/// </summary>
		[LocalizedDescription("SR_40")]
		[NotifyParentProperty(true)]
		public int ColumnX
		{
			get
			{
				return columnX;
			}
			set
			{
				// The same range check applies to ColumnY. A rejected value leaves the column
				// unchanged and the chart is not updated.
				ValidatePropertyInt("ColumnX", value, 0, 
					DefaultConstants.DefaultColumnIndexMax);
				columnX = value;
				UpdateAll(false, true);
			}
		}


		/// <summary>
		/// Returns whether the ColumnX property should be serialized
		/// </summary>
		protected bool ShouldSerializeColumnX()
		{
			return (ColumnX != DefaultConstants.DefaultScatterChartColumnX);
		}

		/// <summary>
		/// Resets the ColumnX property to its default value
		/// </summary>
		public void ResetColumnX()
		{
			ColumnX = DefaultConstants.DefaultScatterChartColumnX;
		}
		#endregion ColumnX
		#region ColumnY

		/// <summary>
		/// Sets / Gets the number of the column representing the Y axis 
		/// (between 0 and number of value columns).
		/// </summary>
		[LocalizedDescription("SR_41")]
		[NotifyParentProperty(true)]
		public int ColumnY
		{
			get
			{
				return columnY;
			}
			set
			{
				ValidatePropertyInt("ColumnY", value, 0, 
					DefaultConstants.DefaultColumnIndexMax);
				columnY = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns whether the ColumnY property should be serialized
		/// </summary>
		protected bool ShouldSerializeColumnY()
		{
			return (ColumnY != DefaultConstants.DefaultScatterChartColumnY);
		}

		/// <summary>
		/// Resets the ColumnY property to its default value
		/// </summary>
		public void ResetColumnY()
		{
			ColumnY = DefaultConstants.DefaultScatterChartColumnY;
		}
		#endregion ColumnY
		#endregion Properties (not serialized)
		#region Serialization
		/// <summary>
		/// Returns whether any properties should be serialized
		/// </summary>
		public bool ShouldSerialize()
		{
			// True when any scatter setting differs from its default. ConnectWithLines counts only
			// when it is true.
			return (
				ShouldSerializeCharacter() ||
				ShouldSerializeCharacterFont() ||
				ShouldSerializeColumnX() ||
				ShouldSerializeColumnY() ||
				ShouldSerializeConnectWithLines() ||
				ShouldSerializeGroupByColumn() ||
				ShouldSerializeIcon() ||
				ShouldSerializeIconSize() ||
				ShouldSerializeUseGroupByColumn());
		}
		#endregion Serialization
	}

}
