namespace Infragistics.UltraChart.Core.Layers
{
    #region namespaces

    using System;
    using System.Collections;
    using System.Drawing;

    using Infragistics.UltraChart.Core.Primitives;
    using Infragistics.UltraChart.Core.Util;
    using Infragistics.UltraChart.Data;
    using Infragistics.UltraChart.Resources;
    using Infragistics.UltraChart.Resources.Appearance;
    using Infragistics.UltraChart.Shared.Styles;

#if PRO_VERSION
    using Infragistics.UltraChart.Core.PRO.Util;
#endif
    #endregion //namespaces




    public class PieLayer : ChartLayer
    {
        private int sliceCount							= 0;
        protected double othersCumulativeTotal			= 0;

		private double totalVal = 0;	

        public PieLayer(IChartComponent component, ChartCore chartcore) : base(component, chartcore)
		{
		}



		public override Infragistics.UltraChart.Resources.Appearance.ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance(ChartAppearanceTypes.Pie);
		}


        public override void SetData(IChartData data)
        {
            base.SetData(data);
            sliceCount = -1;
        }



        public override void FillSceneGraph(SceneGraph scene)
        {
            totalVal = 0;

            base.FillSceneGraph(scene);

            Point center = new Point(outerBounds.X + outerBounds.Width / 2,
                                                        outerBounds.Y + outerBounds.Height / 2);


            PieChartAppearance  appearance		= (PieChartAppearance)GetAppearance();
            sliceCount							= 0;
			
			int columnIndex						= appearance.ColumnIndex;
			int columnLength					= data.GetColumnCount();
			IList explicitBreakIndexesList		= appearance.GetOnlyExplicitlyBrokenSlices();
			IChartDataFilter filteredDataColletor=null;
			

			// Do legwork to account for the filtered data.

			if (data is IChartDataFilter)
			{
				filteredDataColletor			= (IChartDataFilter)data;

				int lengthbefore				= filteredDataColletor.GetRawData().GetColumnCount();
				columnIndex						= filteredDataColletor.GetFilteredColumnNumber(appearance.ColumnIndex);
				if (columnIndex == -1)
				{
					columnLength	= 0;
					columnIndex			= 0;
					appearance.SetDataColumnIndex(columnIndex);
				}				
			}
			else if (data is ChartDemoData)
			{
				columnIndex						= DefaultConstants.DefaultPieChartDataColIndex;				
			}


			int rowLength						= data.GetRowCount();

			double total   = 0;
			for (int row = 0 ; row < rowLength ; ++row)
				total							+= Math.Abs(data.GetValue(row, columnIndex));



			if (total == 0)
			{
                AddTextLabelsToScene(scene, "0.0", appearance, center, 0, 0);
				return;
			}

									

			string[] totalLabelStrings			= new string[rowLength];

			ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Center;
			ChartCore.Environment["DATA_COLUMN"] = columnIndex;

			for (int row = 0; row < rowLength; ++row)
			{
				ChartCore.Environment["DATA_ROW"] = row;
				ChartCore.Environment[DefaultConstants.EnvItemLabel]		= data.GetRowLabel(row);
				ChartCore.Environment[DefaultConstants.EnvDataValue]		= data.GetValue(row,columnIndex);
				ChartCore.Environment[DefaultConstants.EnvPercentValue]	= Math.Abs(data.GetValue(row,columnIndex))*100 / total;
				totalLabelStrings[row]										= LabelFormatter.ReplaceKeywords(appearance.Labels.FormatString);							
			}


			int labelLeaderLineSize				= 15;
			int pixelSizeForAverageLabelSize	= Platform.GetStringArrayAverageSizePixels(totalLabelStrings, 
																							appearance.Labels.Font,
																							100);
	

			int averageLabelWidth					= pixelSizeForAverageLabelSize;


			int labelSize1						= averageLabelWidth + labelLeaderLineSize;
			int labelRoom						= labelSize1;
			


			int radius							= (outerBounds.Width < outerBounds.Height ? outerBounds.Width : outerBounds.Height)/2 - labelRoom;

			int breakDistance					= appearance.BreakDistancePercentage * radius/100;


			double theta						= DegreeToRadian(appearance.StartAngle);
			double angle						= 0;
			double percent;
			double fraction;
			int r;

			// Determine if we should pull out all the slices.
			bool breakAllSlices					= appearance.BreakAllSlices ||	
													appearance.BreakOthersSlice ||	
													appearance.BreakAlternatingSlices;
			
			if (null != explicitBreakIndexesList &&  explicitBreakIndexesList.Count > 0)
			{
				foreach (int filteredColumnIndex in explicitBreakIndexesList)
				{
					if (null == filteredDataColletor || filteredDataColletor.IsColumnIncluded(filteredColumnIndex))
					{
						breakAllSlices				= true;
						break;
					}
				}
			}


			ArrayList othersRealDataColletor	= new ArrayList();


			int othersRow						= 0;
			othersCumulativeTotal				= 0;


			for (r = 0; r < rowLength; r++)
			{
				angle							= data.GetValue(r, columnIndex);
				totalVal						+= angle;
				int realRow						= null != filteredDataColletor ? filteredDataColletor.GetRealRowNumber(r) : r;

				
				percent = Math.Abs(angle)*100 / total;

				if (percent < appearance.OthersCategoryPercent)
				{				
					othersCumulativeTotal		+= Math.Abs(angle);
					othersRow					= r;
					othersRealDataColletor.Add(realRow);
					continue;
				}


				// We want the distance to represent the percentage of absolute
				// of this piece over the absolute value of all pieces, not
				// the minimum of the data... So we would just use Math.Abs(angle)
				// instead of (MinRadiusForUse + Math.Abs(angle)).
				
				fraction						= Axis.DataToAngleLinear(0, total,
																			0, 2*Math.PI,
																			Math.Abs(angle));




				Point pieCenter					= new Point(center.X, center.Y);
				int maxRadius					= radius;

				if (breakAllSlices)
				{
					maxRadius					= radius - (appearance.BreakDistancePercentage * radius/100);
				}

				if (appearance.BreakAllSlices	 ||
					(appearance.BreakAlternatingSlices && r % 2 == 0) ||
					(null != explicitBreakIndexesList && explicitBreakIndexesList.Count > 0 && explicitBreakIndexesList.Contains(realRow)))
				{
					pieCenter					= Axis.AngularToCartesian(center, appearance.BreakDistancePercentage, theta + fraction / 2);
				}



				Wedge pie						= new Wedge(pieCenter, maxRadius, (float)RadianToDegree(theta), (float)RadianToDegree(fraction));
				pie.fillColor					= this.colorModel.GetFillColor(r, columnIndex, angle);
				ChartCore.Environment["DATA_ROW"]= pie.row = r;
				ChartCore.Environment["DATA_COLUMN"]= pie.column = columnIndex;
				pie.hitMe						= true;
				pie.Value						= angle;
				scene.Add(pie);


				sliceCount++;
				
				// Add text labels if user wants to show them.
				
				ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Center;

				if (appearance.Labels.Format != PieLabelFormat.None)
				{
					ChartCore.Environment[DefaultConstants.EnvItemLabel] = data.GetRowLabel(r);
					ChartCore.Environment[DefaultConstants.EnvDataValue] = angle;
					pie.Percent						= ChartCore.Environment[DefaultConstants.EnvPercentValue] = percent;
					string labelStr					= LabelFormatter.ReplaceKeywords(appearance.Labels.FormatString);

					AddTextLabelsToScene(scene, labelStr, appearance, pieCenter, maxRadius, theta + fraction / 2);
				}
				


				theta							+= fraction;
			}


			bool explicitBreakSliceSelected			= false;
			if (null != explicitBreakIndexesList && explicitBreakIndexesList.Count > 0)
			{				
				foreach (int realIndex in explicitBreakIndexesList)
				{
					if (othersRealDataColletor.Contains(realIndex))
					{
						explicitBreakSliceSelected	= true;
						break;
					}
				}
			}


			// Draw the "Other" slice

			if (othersCumulativeTotal > 0 &&
				appearance.OthersCategoryPercent > 0)
			{
				percent						= Math.Abs(othersCumulativeTotal)*100/total;
								

				fraction				    = Axis.DataToAngleLinear(0,												total,
																		0,												Math.PI*2,
																		Math.Abs(othersCumulativeTotal));

				Point pieCenter				= new Point(center.X, center.Y);
				int internalRadius			= radius;

				if (breakAllSlices)
				{
					internalRadius			= radius - (appearance.BreakDistancePercentage * radius/100);
				}

				if (appearance.BreakAllSlices	 ||
					appearance.BreakOthersSlice ||
					explicitBreakSliceSelected)
				{
					pieCenter				= Axis.AngularToCartesian(center, appearance.BreakDistancePercentage, theta + fraction / 2);
				}


				Point separateLabelCenter	= Axis.AngularToCartesian(pieCenter, 
																		internalRadius + 20, 
																		theta + fraction / 2);

				Wedge pie					= new Wedge(pieCenter, 
														internalRadius, 
														(float)RadianToDegree(theta), 
														(float)RadianToDegree(fraction));

				pie.fillColor				= this.colorModel.GetFillColor(othersRow, columnIndex, angle);
				ChartCore.Environment["DATA_ROW"] = pie.row = rowLength;
				ChartCore.Environment["DATA_COLUMN"] = pie.column = columnIndex;
				pie.hitMe					= true;
				pie.Value					= othersCumulativeTotal;
				scene.Add(pie);

				sliceCount++;

				
				// Add text labels if user wants to show them.
				
				ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Center;


				if (appearance.Labels.Format != PieLabelFormat.None)
				{
					ChartCore.Environment[DefaultConstants.EnvItemLabel]	= "";
					ChartCore.Environment[DefaultConstants.EnvDataValue]	= othersCumulativeTotal;
					pie.Percent				= ChartCore.Environment[DefaultConstants.EnvPercentValue]	= percent;
					string labelStr			= LabelFormatter.ReplaceKeywords(appearance.Labels.FormatString);
					labelStr				+= SR.GetString("SR_19");

					AddTextLabelsToScene(scene, labelStr, appearance, pieCenter, internalRadius, theta + fraction / 2);
				}

				theta						+= fraction;

			}
        }





        public double RadianToDegree(double theta)
        {
            double degree = theta * 180 / Math.PI;
            while (degree > 360)
                degree -= 360;
            while (degree < 0)
                degree += 360;

            return degree;
        }


        public double DegreeToRadian(double degree)
        {
            return (degree / 180.0) * Math.PI;
        }


		protected void AddTextLabelsToScene(SceneGraph scene, string labelStr, PieChartAppearance pieApp, 
			Point center, int radius, double theta)
		{			
			SizeF textSize						= Platform.GetStringSizePixels(labelStr, pieApp.Labels.Font);
			textSize.Width						+= 2;
			textSize.Height						+= 2;;
			
			int sizebuffer						= (int)Math.Sqrt((textSize.Width/2)*(textSize.Width/2) + (textSize.Height/2)*(textSize.Height/2));
			int GAP								= 10;

			// Add the text label for the slice
			Point point							= Axis.AngularToCartesian(center,
																			radius + GAP + sizebuffer,
																			theta);
			

			Rectangle drawRect					= new Rectangle(new Point((int)(point.X-textSize.Width/2), (int)(point.Y-textSize.Height/2)), textSize.ToSize());
			
			LabelStyle labelStyle				= new LabelStyle();
			labelStyle.Font						= pieApp.Labels.Font;
			labelStyle.FontColor				= pieApp.Labels.FontColor;
			labelStyle.HorizontalAlign			= StringAlignment.Center;


			Text mytext							= new Text(drawRect, labelStr, labelStyle);

			if (pieApp.Labels.LeaderLinesVisible)
			{
				// Add leader line
				Point lineStart					= Axis.AngularToCartesian(center,
																			radius/2,
																			theta);
				Point lineEnd					= Axis.AngularToCartesian(center,
																			radius+sizebuffer,
																			theta);

				LineStyle lineStyle				= new LineStyle();
				lineStyle.DrawStyle				= pieApp.Labels.LeaderDrawStyle;
				lineStyle.EndStyle				= pieApp.Labels.LeaderEndStyle;

				Line line						= new Line(lineStart, lineEnd, lineStyle);

				line.drawThickness				= pieApp.Labels.LeaderLineThickness;
				scene.Add(line);
			}


            // paint a border around the label & fill it with a background color.

            Box box								= new Box(drawRect, 
															  new LineStyle(LineCapStyle.Flat, 
																				LineCapStyle.Flat, 
																				pieApp.Labels.BorderDrawStyle));
			
			box.drawColor						= pieApp.Labels.BorderColor;
			box.drawThickness					= pieApp.Labels.BorderThickness;
			box.fillColor						= pieApp.Labels.FillColor;

			if (pieApp.Labels.BorderThickness == 0)
				box.drawColor					= pieApp.Labels.FillColor;

			scene.Add(box);
			

			scene.Add(mytext);
		}



		public int GetSliceCount()
		{
			return sliceCount;
		}


		public double GetOthersValue()
		{
			return othersCumulativeTotal;
		}

		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_16");
		}

	}
}
