#region Using directives

using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Collections;
using System.Web.UI;

#endregion


namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// The PieChartAppearance class holds information concerning the appearance of PieCharts.
	/// </summary>
	public class PieChartAppearance : ChartTypeAppearance
	{
	/// <summary>
	/// Constructor for a chartAppearance
	/// </summary>
	public PieChartAppearance() : base()
	{
			// Labels are parented to this pie under "Labels" so that their setters notify it.
			labelAppearance = new PieLabelAppearance(this, "Labels");
	}

	/// <summary>
	///		Set the column index without updating all charts or using a parent property.  Internal Use Only. 
	/// </summary>
	[EditorBrowsable(EditorBrowsableState.Never)]
	public void SetDataColumnIndex( int i )
	{
		// Writes the field directly with no range check and no refresh, so the caller must supply
		// a valid index and redraw itself.
		this.dataColumnIndex= i;
	}


	/// <summary>
	/// Constructor for a PieChartAppearance.
	/// </summary>
	public PieChartAppearance( IChartComponent component) : base (component)
	{
		labelAppearance = new PieLabelAppearance(this, "Labels");
	}

	/// <summary>
	/// Gets or sets the LabelAppearance of the pie chart.
	/// </summary>
	[NotifyParentProperty(true)]
	[TypeConverter(typeof(ExpandableObjectConverter))]
	[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
	[PersistenceMode( PersistenceMode.InnerProperty )]
	[LocalizedDescription("SR_106")]
	public PieLabelAppearance Labels
	{
		// Returns the live label object.
		get{ return labelAppearance; }
		set 
		{ 
			// The assigned object is re-parented to this pie. Assigning null throws on the next
			// line.
			labelAppearance = value;
			labelAppearance.SetParentAppearance( this );
			labelAppearance.SetParentProperty("Labels");
			UpdateAll(false,true);
		}
	}
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeLabels() 
	{ 
		// Delegates to the label object, so any non-default label setting makes Labels worth
		// saving.
		return this.labelAppearance.ShouldSerialize();
	}
	/// <summary>
	/// Resets the labels.
	/// </summary>
	public void ResetLabels() 
	{ 
		this.labelAppearance = new PieLabelAppearance(this, "Labels");
		UpdateAll(false, true);
	}

	/// <summary> 
	/// Gets or sets the data column index.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_107")]
	public int ColumnIndex { get { return dataColumnIndex; } 
		// The value is validated against 0 to DefaultColumnIndexMax and then triggers a refresh.
		set { ValidatePropertyInt( "ColumnIndex", value, 0, DefaultConstants.DefaultColumnIndexMax); dataColumnIndex = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeColumnIndex() 
	{ 
		return this.dataColumnIndex != DefaultConstants.DefaultPieChartDataColIndex;
	}
	/// <summary>
	/// Resets the column index.
	/// </summary>
	public void ResetColumnIndex() 
	{ 
		this.ColumnIndex = DefaultConstants.DefaultPieChartDataColIndex;
	}

	/// <summary>
	/// Gets or sets the start angle of the first slice of the pie.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_108")]
	public int StartAngle { get { return startAngle; } set { ValidatePropertyInt( "StartAngle", value, 0, 360); startAngle = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeStartAngle() 
	{ 
		// An angle of 0 and an angle of 360 are both accepted by the setter, but only the default
		// value counts as unsaved.
		return this.startAngle != DefaultConstants.DefaultPieChartStartAngle;
	}
	/// <summary>
	/// Resets the start angle.
	/// </summary>
	public void ResetStartAngle() 
	{ 
		this.StartAngle = DefaultConstants.DefaultPieChartStartAngle;
	}

	/// <summary>
	/// Gets or sets the percentage of the radius of the pie to protude broken pie slices.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_109")]
	public int BreakDistancePercentage { get { return breakDistancePercentage; } 
			// This is a percentage of the pie's radius, from 0 to 100. For example, 10 on a
			// 200-pixel radius moves a broken slice out by 20 pixels.
			set { ValidatePropertyInt( "BreakDistancePercentage", value, 0, 100); breakDistancePercentage = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeBreakDistancePercentage() 
	{ 
		return this.breakDistancePercentage != DefaultConstants.DefaultPieChartBreakDistancePercentage;
	}
	/// <summary>
	/// Resets the break distance percentage.
	/// </summary>
	public void ResetBreakDistancePercentage() 
	{ 
		this.BreakDistancePercentage = DefaultConstants.DefaultPieChartBreakDistancePercentage;
	}

	/// <summary>
	/// Gets or sets whether all slices of the pie are broken.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_110")]
	public bool BreakAllSlices { get { return breakAllSlices; } 
		// This applies to every slice regardless of breakSlices, which only records individual
		// slices.
		set { breakAllSlices = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeBreakAllSlices() 
	{ 
		return this.breakAllSlices != DefaultConstants.DefaultPieChartBreakAllSlices;
	}
	/// <summary>
	/// Resets the break all slices flag.
	/// </summary>
	public void ResetBreakAllSlices() 
	{ 
		this.BreakAllSlices = DefaultConstants.DefaultPieChartBreakAllSlices;
	}

	/// <summary>
	/// Gets or sets whether alternating slices of the pie are broken.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_111")]
	public bool BreakAlternatingSlices { get { return breakAlternatingSlices; } 
		set { breakAlternatingSlices = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeBreakAlternatingSlices() 
	{ 
		return this.breakAlternatingSlices != DefaultConstants.DefaultPieChartBreakAlternatingSlices;
	}
	/// <summary>
	/// Resets the break alternating slices flag.
	/// </summary>
	public void ResetBreakAlternatingSlices() 
	{ 
		this.BreakAlternatingSlices = DefaultConstants.DefaultPieChartBreakAlternatingSlices;
	}

	/// <summary>
	/// Gets or sets whether the 'Others' slice of the pie should be broken.  This does not effect explicitly broken slices.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_112")]
	public bool BreakOthersSlice {
		get { return breakOthersSlice; }
		set { breakOthersSlice = value; UpdateAll(false, true); }
	}
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeBreakOthersSlice() 
	{ 
		return this.breakOthersSlice != DefaultConstants.DefaultPieChartBreakOthersSlice;
	}
	/// <summary>
	/// Resets the break others slice flag.
	/// </summary>
	public void ResetBreakOthersSlice() 
	{ 
		this.BreakOthersSlice = DefaultConstants.DefaultPieChartBreakOthersSlice;
	}

	/// <summary>
	/// Gets or sets the percentage of the pie that will be combined as an 'Others' category.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_113")]
	public double OthersCategoryPercent {
		get { return othersCategoryPercent; }
		// The value is not range-checked. The default check is an exact double comparison, so a
		// value computed to be only nearly equal to the default is still saved.
		set { othersCategoryPercent = value; UpdateAll(false, true); }
	}
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializeOthersCategoryPercent() 
	{ 
		return this.othersCategoryPercent != DefaultConstants.DefaultPieChartOthersCategoryPercent;
	}
	/// <summary>
	/// Resets the others category percentage.
	/// </summary>
	public void ResetOthersCategoryPercent() 
	{ 
		this.OthersCategoryPercent = DefaultConstants.DefaultPieChartOthersCategoryPercent;
	}

	/// <summary>
	/// Sets whether an individual slice of the pie is broken or not.
	/// </summary>
	public void BreakSlice(int sliceNumber, bool breakFlag)
	{
		// Unbreaking a slice that is not in the list does nothing. Breaking one is guarded by
		// Contains, so a slice number appears at most once.
		if(!breakFlag)
			breakSlices.Remove(sliceNumber);
		else if(!(breakSlices.Contains(sliceNumber)))
			breakSlices.Add(sliceNumber);

		// Refreshes even when the list did not change.
		UpdateAll(false, true);
	}

	/// <summary>
	/// Returns the list of only broken slices explicitly
	/// </summary>
	public IList GetOnlyExplicitlyBrokenSlices()
	{
		// Returns the live list, so callers can see later changes and their edits bypass the
		// refresh.
		return breakSlices;
	}
	
	/// <summary>
	/// Unbreaks all slices that have been set to broken individually.  Use the BreakAllSlices flag to bread all the slices.
	/// </summary>
	public void BreakSliceReset()
	{
		// Only the explicit list is cleared. The BreakAllSlices, BreakAlternatingSlices and
		// BreakOthersSlice flags keep their values.
		breakSlices.Clear();
		UpdateAll(false, true);
	}

	/// <summary>
	/// Gets or sets the height of each pie in its set.  Percentage of the height of the pie set.
	/// </summary>
	[NotifyParentProperty(true)]
	[LocalizedDescription("SR_114")]
	public int PieThickness { get { return pieThickness; } 
		// The thickness is validated against 0 to 40.
		set { ValidatePropertyInt( "PieThickness", value, 0, 40); pieThickness = value; UpdateAll(false, true); } }
	/// <summary>
	/// Returns false if the property should not be serialized.
	/// </summary>
	protected bool ShouldSerializePieThickness() 
	{ 
		return this.pieThickness != DefaultConstants.DefaultPieThickness;
	}
	/// <summary>
	/// Resets the pie thickness.
	/// </summary>
	public void ResetPieThickness() 
	{ 
		this.PieThickness = DefaultConstants.DefaultPieThickness;
	}


		/// <summary>
		/// Created by both constructors, so it is non-null until null is assigned through Labels.
		/// </summary>
		PieLabelAppearance labelAppearance;
		/// <summary>
		/// Collection for each slice that is broken away from the rest of the pie.
		/// </summary>
		ArrayList breakSlices						= new ArrayList();
		int dataColumnIndex							= DefaultConstants.DefaultPieChartDataColIndex;
		int startAngle								= DefaultConstants.DefaultPieChartStartAngle;
		int breakDistancePercentage					= DefaultConstants.DefaultPieChartBreakDistancePercentage;
		bool breakAllSlices							= DefaultConstants.DefaultPieChartBreakAllSlices;
		bool breakAlternatingSlices					= DefaultConstants.DefaultPieChartBreakAlternatingSlices;
		double othersCategoryPercent				= DefaultConstants.DefaultPieChartOthersCategoryPercent;
		bool breakOthersSlice						= DefaultConstants.DefaultPieChartBreakOthersSlice;
		private int pieThickness					= DefaultConstants.DefaultPieThickness;

		/// <summary>
		/// Returns true if any of the property should be serialized.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// True when any pie setting, including the nested labels, differs from its default.
			// The explicit breakSlices list takes no part in this test.
			return this.ShouldSerializeBreakAllSlices() ||
				this.ShouldSerializeBreakAlternatingSlices() ||
				this.ShouldSerializeBreakDistancePercentage() ||
				this.ShouldSerializeBreakOthersSlice() ||
				this.ShouldSerializeColumnIndex() ||
				this.ShouldSerializeLabels() ||
				this.ShouldSerializeOthersCategoryPercent() ||
				this.ShouldSerializePieThickness() ||
				this.ShouldSerializeStartAngle();
		}
	}
}
