namespace Infragistics.UltraChart.Core.Layers
{
    #region Using Directives

    using System;
    using System.Drawing;
    using System.Collections;
    using Infragistics.UltraChart.Shared.Styles;
    using Infragistics.UltraChart.Resources.Appearance;
    using Infragistics.UltraChart.Resources;
    using Infragistics.UltraChart.Data;
    using Infragistics.UltraChart.Core.Primitives;
    using Infragistics.UltraChart.Core.Util;

#if PRO_VERSION
    using Infragistics.UltraChart.Core.PRO.Util;
#endif    
    #endregion //Using Directives

    /// <summary>
    /// ScatterLayer.
    /// </summary>
	public class ScatterLayer : XYChartLayer 
	{


        /// <summary>
        /// Number of datapoints to classify a scatter chart as small.
        /// </summary>
        public const int SmallIconPointCount = 25;
        /// <summary>
        /// Number of datapoints to classify a scatter chart as medium.
        /// </summary>
        public const int MediumIconPointCount = 100;
		int symbolIconCount;
		SymbolIcon randomStartIcon;

        #region Constructors

        public ScatterLayer(IChartComponent component, ChartCore core)
            :base(component,core)
		{
            this.map                = new Hashtable();
			this.seriesCount        = 1;
			this.seriesLabels       = null;
			this.firstIcon          = SymbolIcon.Plus;
			this.lastIcon           = SymbolIcon.HollowSquare;
			Random rand             = new Random();
			this.randomStartIcon    = (SymbolIcon)rand.Next((int)this.firstIcon, (int)lastIcon);
			this.symbolIconCount    = (int)lastIcon - (int)firstIcon + 1;

		}
        #endregion Constructors

        #region Private Data members

        private Hashtable map;
        private int seriesCount;
        private object [] seriesLabels;
        private SymbolIcon firstIcon;
        private SymbolIcon lastIcon;

        #endregion Private Data members

        /// <summary>
        /// Gets the scatter chart appearance.
        /// </summary>
        /// <returns></returns>
		public override Resources.Appearance.ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance(ChartAppearanceTypes.Scatter);
		}

		public override void SetupDataFilter() 
		{
			base.SetupDataFilter(); // Reads row and column visibility from appearance object and configures "data".
			ScatterChartAppearance currentAppearance = (ScatterChartAppearance)GetAppearance();

			if (this.data is IChartDataFilter) 
			{
				IChartDataFilter tempData = (IChartDataFilter)this.data;
			}
		}

		protected override void ValidateDataForChart()
		{
			int nCol = this.data.GetColumnCount();
			if (nCol < 2 || this.data.GetRowCount() < 1) 
			{
				this.dataIsValid = false;
				return;
			}

			ScatterChartAppearance currentAppearance = (ScatterChartAppearance)GetAppearance();
			int columnX = ((IChartDataFilter)this.data).GetFilteredColumnNumber(currentAppearance.ColumnX);
			int columnY = ((IChartDataFilter)this.data).GetFilteredColumnNumber(currentAppearance.ColumnY);

			if (columnX > -1 && columnY > -1 && columnX < nCol && columnY < nCol) 
			{
				if (this.data.IsColumnNumeric(0, columnX) && this.data.IsColumnNumeric(0, columnY)) 
				{
					this.dataIsValid = true;
				} 
				else 
				{
					this.dataIsValid = false;
				}
			} 
			else 
			{
				this.dataIsValid = false;
			}
		}

		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_17");
		}

		public override void FillSceneGraph(SceneGraph scene) 
		{
			base.FillSceneGraph(scene);

			ScatterChartAppearance appearance = (ScatterChartAppearance)GetAppearance();

			// Set up the X and Y axis ranges.
			int columnX = appearance.ColumnX;
			int columnY = appearance.ColumnY;
			if (this.data is ChartDemoData)
			{
				columnX = DefaultConstants.DefaultScatterChartColumnX;
				columnY = DefaultConstants.DefaultScatterChartColumnY;
			}
			else if (data is IChartDataFilter)
			{				
				IChartDataFilter tempdata = (IChartDataFilter)data;
				columnX = tempdata.GetFilteredColumnNumber(appearance.ColumnX);
				columnY = tempdata.GetFilteredColumnNumber(appearance.ColumnY);

				if (columnX == -1 || columnY == -1)
				{
					columnX = 0;
					columnY = 1;
				}				
			}

			double dataXmin = data.GetDataMinColumn(columnX);
			double dataXmax = data.GetDataMaxColumn(columnX);
			double dataYmin = data.GetDataMinColumn(columnY);
			double dataYmax = data.GetDataMaxColumn(columnY);

			double xrange = Math.Abs(dataXmax-dataXmin);
			if (xrange == 0) 
			{
				dataXmax = dataXmin + 0.1;
			}

			double padding = xrange * 5 / 100;
			dataXmax += padding;
			dataXmin -= padding;

			double yrange = Math.Abs(dataYmax-dataYmin);
			if (yrange == 0) 
			{
				dataYmax = dataYmin + 0.1;
			}

			padding = yrange * 5 / 100;
			dataYmax += padding;
			dataYmin -= padding;

			Point topLeft = this.outerBounds.Location;
			Point botRight = new Point(this.outerBounds.Right, this.outerBounds.Bottom);
			int rowLength = data.GetRowCount();
			int colLength = data.GetColumnCount();

			PointSet points = null;
			DataPoint [] dataPt = null;

			// Call CreateSeriesHashtable() to populate the hashtable with
			// how to  group the data.

			if (appearance.UseGroupByColumn)
				seriesCount = CreateSeriesHashtable();
			else
				seriesCount = 1;


			this.seriesLabels = new string[this.seriesCount];
			if (this.seriesCount == 1)
				seriesCount = 1;

			IEnumerator mapEnumerator = map.Keys.GetEnumerator();
			mapEnumerator.Reset();
			mapEnumerator.MoveNext();
			object cellValue = data.GetColumnLabel(columnY);
			object seriesName = "";


			int colorModelIncrement = 1;

			for (int seriesNum=0; seriesNum<seriesCount; seriesNum++)
			{

				if (appearance.UseGroupByColumn)
				{
					seriesName = mapEnumerator.Current.ToString();
					dataPt = new DataPoint[(int)map[seriesName]];
				}
				else
				{
					seriesName = cellValue;
					dataPt = new DataPoint[rowLength];
				}

				int datapointIndex = 0;
				for (int row=0; row<rowLength; row++)
				{
					if (appearance.UseGroupByColumn)
					{
						IChartDataFilter filter = (IChartDataFilter)this.data;
						// Swapped, the filter's rows are the source's columns, so the group is read
						// through the filter, where GroupByColumn names a source row as ColumnX does.
						IChartData dataset = ((DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.Data)).SwapRowsAndColumns ? filter : filter.GetRawData();
						cellValue = dataset.GetStringValue(row, appearance.GroupByColumn).ToString();
						if (((String)cellValue).Length == 0)
							cellValue = "_empty";
					}
						
					if (appearance.UseGroupByColumn == false || ((String)cellValue).Equals((String)seriesName))
					{
						dataPt[datapointIndex] = new DataPoint(

						Axis.DataToPointLinearPlane(dataXmin, dataXmax, dataYmin, dataYmax, 
							topLeft, botRight, 
							data.GetValue(row,columnX), 
							data.GetValue(row,columnY)) );

						dataPt[datapointIndex].row = row;
						dataPt[datapointIndex].column = columnX;
						dataPt[datapointIndex].hitMe = true;
						dataPt[datapointIndex].Value = data.GetValue(row,columnX).ToString()+","+data.GetValue(row,columnY).ToString();

						datapointIndex ++;
					}
				}
				
				string label = "";
					
				if (seriesName != null)
					label = seriesName.ToString().Trim();

				if (label.Length > 1)
					label = seriesName.ToString();
				else
					label = "Series #"+seriesNum.ToString();

				seriesLabels[seriesNum] = label;

				//single series implementation
				if (appearance.Icon != SymbolIcon.None)
				{
					SymbolIcon icon = GetSeriesSymbolIcon(seriesNum);
					SymbolIconSize iconSize = appearance.IconSize;
					if (iconSize == SymbolIconSize.Auto)
					{
						if (rowLength < SmallIconPointCount)
							iconSize = SymbolIconSize.SizeLarge;
						else if (rowLength < MediumIconPointCount)
							iconSize = SymbolIconSize.SizeMedium;
						else
							iconSize = SymbolIconSize.SizeSmall;
					}
                    points = new PointSet(dataPt, icon, iconSize);
				}
				else 
				{
					// Here we assume ScatterAppearance.Character is displayed, and it is displayed with the upper left corner of the point at the point.
				    // We like to make the character at the center of the point, so just adjust the location of the points.
					

					char c = GetSeriesCharacter(seriesNum, appearance.Character);
					SizeF size = Platform.GetStringSizePixels(c.ToString(), appearance.CharacterFont);
					for (int i = 0; i < dataPt.Length; i++)
					{
						dataPt[i].point.X -= (int)size.Width/2;
						dataPt[i].point.Y -= (int)size.Height/2;
					}

					points = new PointSet(dataPt, appearance.CharacterFont, c);
				}

				points.fillColor = this.colorModel.GetFillColor(seriesNum*colorModelIncrement, 0, 0);
				if (points.fillColor != Color.Transparent)
				{
					points.drawColor = MiscFunctions.DarkenColor(points.fillColor, 0.2);
				}
				else
				{
					points.drawColor = this.colorModel.GetOutlineColor(seriesNum*colorModelIncrement, 0, 0);
				}
				scene.Add(points);

				mapEnumerator.MoveNext();

				if (appearance.ConnectWithLines && (points.points.Length > 1))
				{
					Polyline polyLine=new Polyline(points.points);
					polyLine.drawColor = points.drawColor;
					scene.Add(polyLine);
				}
			}
		}

        /// <summary>
        /// Creates the series hashtable. This table contains the instances of the series within the series grouping.
        /// e.g. GroupBy is continent, the table would contain North America, Asia, South America, and Africa.
        /// </summary>
        /// <returns></returns>
		protected int CreateSeriesHashtable()
		{
			ScatterChartAppearance appearance = (ScatterChartAppearance)GetAppearance();

			this.map.Clear();

			for(int i=0; i<data.GetRowCount(); i++)
			{
				IChartDataFilter filter = (IChartDataFilter)this.data;
				// The rows and the group are read as FillSceneGraph reads them.
				IChartData dataset = ((DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.Data)).SwapRowsAndColumns ? filter : filter.GetRawData();
				string value = dataset.GetStringValue(i, appearance.GroupByColumn).ToString();

				if (value == null)
					value = "_null";
				else if (value.Length == 0)
					value = "_empty";

				if (this.map.ContainsKey(value))
					this.map[value] = ((int)this.map[value])+1;
								
				else
					this.map.Add(value, 1);
			}

			return map.Count;
		}




		/// <summary>
		/// An accessor for the current <see cref="SymbolIcon"/>. 
		/// </summary>
		/// <seealso cref="ScatterChartAppearance.Icon"/>
		/// <seealso cref="firstIcon"/>
		/// <seealso cref="lastIcon"/>
		/// <seealso cref="symbolIconCount"/>
		/// <returns>The <see cref="SymbolIcon"/> to use</returns>
		public SymbolIcon GetSeriesSymbolIcon(int seriesNumber)
		{
			ScatterChartAppearance appearance = (ScatterChartAppearance)GetAppearance();
		
	
			if (appearance.Icon == SymbolIcon.Auto)
			{
				int intSymbolIcon = ((int)randomStartIcon + seriesNumber) % symbolIconCount;
				intSymbolIcon += (int)firstIcon;
				return (SymbolIcon)intSymbolIcon;
			}

			return appearance.Icon;
		}

		public char GetSeriesCharacter(int series, char character)
		{
			ushort us = (ushort)(Convert.ToUInt16(character) + Convert.ToUInt16(series));
			char c = Convert.ToChar((int)us);
			return c;
		}




		/// <summary>
		/// A simple getter.
		/// </summary>
		/// <returns></returns>
		public int GetSeriesCount()
		{
			return this.seriesCount;
		}


		/// <summary>
		/// A simple indexed getter.
		/// </summary>
		/// <param name="index"></param>
		/// <returns></returns>
		public object GetSeriesLabel(int index)
		{
			return this.seriesLabels[index];
		}


		/// <summary>
		/// A simple getter.
		/// </summary>
		/// <returns></returns>
		public object[] GetSeriesLabels()
		{
			return this.seriesLabels;
		}
	}
}
