/*
 * Draws a 3D pie chart into a scene graph, with one wedge per data row in a single column and
 * labels for each wedge. FillSceneGraph sums the absolute values of that column and sizes the
 * radius so labels fit. It turns each large enough row into a Wedge3D and pulls broken slices away
 * from the centre. Rows below the others percentage are merged into one trailing wedge. Each
 * wedge's label and leader line come from AddTextLabelsToScene, and GetSliceCount and
 * GetOthersValue report the counts kept by the last fill.
 */
using System;
using System.Drawing;

using System.Collections;

using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;

using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Data;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Summary description for Pie3DLayer.
	/// </summary>
	public class Pie3DLayer : ChartLayer3D
	{
		#region PUBLIC Members

		/// <summary>
		/// Compared against PieOrientations values cast to int. Only those values give wedges a
		/// centre; any other leaves the centre at a default Vector3D.
		/// </summary>
		public int Orientation=2;

		// thickness of the pie
		public float PieThickness=20;

		// color of side and rim of pie
		public Color InnerColor=Color.AliceBlue;

		/// <summary>
		/// Sum of the absolute values of the pie column from the last fill. It is reset to 0 first,
		/// so it stays 0 when the data is empty or all zero.
		/// </summary>
		private double totalVal=0;
		/// <summary>
		/// Wedges added by the last fill, counting the others wedge. It is -1 after SetData until
		/// the next FillSceneGraph runs.
		/// </summary>
		private int sliceCount=0;

		/// <summary>
		/// Sum of the absolute values of rows folded into the others wedge during the last fill;
		/// read back by GetOthersValue.
		/// </summary>
		protected double othersCumulativeTotal=0;

		/// <summary>
		/// overriding the default implementation to use the UltraChart's pie chart appearance class of this chart component.
		/// See Also: <seealso cref="GetAppearance"/>
		/// </summary>
		/// <returns><seealso cref="Infragistics.UltraChart.Resources.Appearance.ChartAppearance"/></returns>
		public override ChartAppearance GetAppearance()
		{
			return this.component.GetChartAppearance(
				ChartAppearanceTypes.PieChartAppearance);
		}
		
		public Pie3DLayer(IChartComponent component,ChartCore core) : base(component,core){}

		/// <summary>
		/// sets the layer data and resets the slice count
		/// </summary>
		/// <param name="data"></param>
		public override void SetData(IChartData data)
		{
			// Marks the slice count as unknown with -1, so GetSliceCount does not report a count
			// from the old data before it is drawn again.
			base.SetData(data);

			// dirty the convience flags
			this.sliceCount=-1;
		}		// end of SetData method...

		/// <summary>
		/// fills this layer data to the scene graph. 
		/// </summary>
		/// <param name="scene">a SceneGraph object you can draw this layer's graphic elements into</param>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);
			this.totalVal=0;

			// cache the pie chart appearance into a variable
			PieChartAppearance pca=(PieChartAppearance)this.GetAppearance();

			this.PieThickness=pca.PieThickness;

			ColorAppearance colorAppearance=(ColorAppearance)component.GetChartAppearance(ChartAppearanceTypes.ColorAppearance);

			// Below this alpha the wedges are see-through, so culling is turned off and the sort
			// is per object, letting back faces show through; opaque pies cull faces and sort per
			// face.
			if(colorAppearance.AlphaLevel<230)
			{
				scene.Add(Epoch.GetTypeOf(EpochType.FaceCullingOff));
				scene.Add(Epoch.GetTypeOf(EpochType.ObjectWise));
			}
			else
			{
				scene.Add(Epoch.GetTypeOf(EpochType.FaceCullingOn));
				scene.Add(Epoch.GetTypeOf(EpochType.FaceWise));
			}

			this.sliceCount=0;
			int column=pca.ColumnIndex;

			ChartCore.Environment["DATA_COLUMN"]=column;

			IList explicitlyBrokenSlices=pca.GetOnlyExplicitlyBrokenSlices();
			IChartDataFilter chartDataFilter=null;

			if(data is IChartDataFilter)
			{
				chartDataFilter=(IChartDataFilter)data;
				// Maps the appearance's column to its position in the filtered view. When that
				// column is filtered out, the result is -1, and column 0 is used and written back
				// to the appearance.
				column=chartDataFilter.GetFilteredColumnNumber(pca.ColumnIndex);

				// 0 will be always the default if we are using filter and needed to map the columnIndex settings to the filtered data view.
				if(column==-1)
				{
					column=0;
					pca.SetDataColumnIndex(column);
				}
			}
			else if (data is ChartDemoData)
			{
				column=DefaultConstants.DefaultPieChartDataColIndex;
			}
			int rows=data.GetRowCount();
			//get total val
			double tempTotalVal =0;
			int i;

			// Absolute values are summed so negative rows still get a positive share of the pie.
			// If the total is 0, the method returns before any wedge is drawn, leaving sliceCount
			// at 0.
			for(i=0;i<rows;i++)
			{
				tempTotalVal +=Math.Abs(data.GetValue(i,column));
			}

			this.totalVal = tempTotalVal;
			if(tempTotalVal==0)
				return;

			string[] labelTexts = new string[rows];

			ChartCore.Environment["LABEL_RENDER_LOCATION"]=LabelRenderLocation.AboveLayers;
			// Each label is formatted once only to measure the average label width. The per-wedge
			// labels are formatted again in the drawing loop.
			for (i = 0; i < rows; i++)
			{
				ChartCore.Environment["DATA_ROW"]=i;
				ChartCore.Environment[DefaultConstants.EnvItemLabel]=data.GetRowLabel(i);
				ChartCore.Environment[DefaultConstants.EnvDataValue]=data.GetValue(i,column);
  			    ChartCore.Environment[DefaultConstants.EnvPercentValue]=(Math.Abs(data.GetValue(i,column))*100)/tempTotalVal;
					
				labelTexts[i]=LabelFormatter.ReplaceKeywords(pca.Labels.FormatString);
			}
				
			int lableOffset = 15;
			int labelsWidth = Infragistics.UltraChart.Core.Util.Platform.GetStringArrayAverageSizePixels(labelTexts,pca.Labels.Font,100);

			int defaultLeaderLength = labelsWidth+lableOffset;

			// Leaves room for labels by taking the average label width plus a 15 pixel offset off
			// the smaller side. For example, with 400x300 bounds and labels 85 pixels wide, the
			// leader is 100 and the radius is (300-100)/2 = 100.
			int radius = (((outerBounds.Width < outerBounds.Height)?
							outerBounds.Width :outerBounds.Height)
							-defaultLeaderLength)/2;
				
			double firstSliceAngleDegree=pca.StartAngle;
			double endAngleDegree;
			double cumulative=0;
			double percent;

			// Set when any slice can be broken. Explicit break indices count only if the filter
			// keeps that column, or when there is no filter.
			bool hasBrokenSlices=pca.BreakAllSlices || pca.BreakOthersSlice  ||pca.BreakAlternatingSlices ;
			if (explicitlyBrokenSlices!=null && explicitlyBrokenSlices.Count>0)
			{
				foreach(int colNumber in explicitlyBrokenSlices)
				{
					if (chartDataFilter==null || chartDataFilter.IsColumnIncluded(colNumber))
					{
						hasBrokenSlices=true;
						break;
					}
				}
			}
			
			ArrayList collectedRows=new ArrayList();
			Point newCenter;
			int breakDisplacement;
			Vector3D center;
			Color fillColor;
			Wedge3D wedge;
			string label;
			int myRealRowNumber;

			// get center point of pie
			Point centerOriginal=new Point(outerBounds.X + (outerBounds.Width / 2), outerBounds.Y+(outerBounds.Height/2));
				
			int othersCertifierIndex=0;
			this.othersCumulativeTotal=0;

			#region DRAW PIE SLICES

			// Each pass either folds the row into the others total or draws it as a wedge that
			// starts where the previous wedge ended.
			for(i=0;i<rows;i++)
			{
				cumulative=data.GetValue(i,column);

				percent=Math.Abs(cumulative)*100/tempTotalVal;

				// map to the real row number when the data is filtered
				if (chartDataFilter!=null)
				{
					myRealRowNumber=chartDataFilter.GetRealRowNumber(i);
				}
				else
				{
					myRealRowNumber=i;	
				}

				// Small rows are skipped here but remembered: their value goes to the others
				// total, the last such filtered index is kept for colouring, and the real row
				// number is kept to check explicit breaks.
				if (percent< pca.OthersCategoryPercent)
				{
					this.othersCumulativeTotal +=Math.Abs(cumulative);
					othersCertifierIndex=i;
					collectedRows.Add(myRealRowNumber);
					continue;
				}

				// The row's absolute value is passed to DataToAngleLinear with the range 0 to the
				// total and the arc 0 to 2π. The result is turned into degrees with 180/π and
				// added to the start angle.
				endAngleDegree = firstSliceAngleDegree + 180*Axis.DataToAngleLinear(
					0, tempTotalVal, 0, 2*Math.PI, Math.Abs(cumulative)
					)/Math.PI;

				// create a new center point that will go with the 
				// the breaking out of the slice
				Point newCenterOriginal=new Point(centerOriginal.X,centerOriginal.Y);
				
				breakDisplacement=radius;
                    
				// When any slice is broken, every wedge shrinks by BreakDistancePercentage percent
				// of the radius, so pulled-out slices stay inside the bounds. For example, radius
				// 100 with break 10 gives 90.
				if(hasBrokenSlices)
				{
					breakDisplacement=	radius-(pca.BreakDistancePercentage*radius/100);
				}
				
				// Alternating breaks test the filtered index i, while explicit breaks test the
				// real row number.
				if ( 
					pca.BreakAllSlices  || 
					(pca.BreakAlternatingSlices && i%2==0)				
					||
					(
					(explicitlyBrokenSlices!=null && explicitlyBrokenSlices.Count>0) && explicitlyBrokenSlices.Contains(myRealRowNumber))
				)
				{
					// (start+end)·π/360 is the bisector of the wedge in radians. The centre moves
					// out along it by BreakDistancePercentage.
					newCenterOriginal=Axis.AngularToCartesianReverse(
						centerOriginal,
						(double)pca.BreakDistancePercentage,
						(endAngleDegree+firstSliceAngleDegree)*(Math.PI)/360);
				}
					
				center = new Vector3D();
				
				switch(Orientation)
				{
					case (int)PieOrientations.ZX:
					case (int)PieOrientations.XY:
					case (int)PieOrientations.YZ:
						center.x = newCenterOriginal.X;
						center.y = newCenterOriginal.Y;
						center.z = 0;
						break;
				}

				// Colours are looked up by filtered row index and column, passing the signed
				// value.
				fillColor=colorModel.GetFillColor(i,column,cumulative);

				wedge = new Wedge3D(center, PieThickness, Orientation,
					(float)firstSliceAngleDegree, 
					(float)endAngleDegree,
					breakDisplacement,
					fillColor, fillColor,
					colorModel.GetOutlineColor(i, column,cumulative));
				
				wedge.InnerColor=wedge.fillColor;
				
				// Stored on the wedge and in the environment so hit testing and later lookups can
				// find the source cell.
				ChartCore.Environment["DATA_ROW"]=wedge.row=i;
				ChartCore.Environment["DATA_COLUMN"]=wedge.column=column;

				wedge.hitMe = true;
				wedge.Value=cumulative;
				scene.Add(wedge);
				this.sliceCount++;
      
				// LABEL STUFF
				ChartCore.Environment["LABEL_RENDER_LOCATION"]=LabelRenderLocation.AboveLayers;

				// Labels, and the wedge's Percent, are set only when the label format is not
				// DataValue.
				if (pca.Labels.Format != PieLabelFormat.DataValue)
				{
					ChartCore.Environment[DefaultConstants.EnvItemLabel]=data.GetRowLabel(i);
					ChartCore.Environment[DefaultConstants.EnvDataValue]=cumulative;
					wedge.Percent=ChartCore.Environment[DefaultConstants.EnvPercentValue]=percent;

					label = LabelFormatter.ReplaceKeywords(pca.Labels.FormatString);

					// The sum start+end is passed as the angle because AddTextLabelsToScene
					// multiplies it by π/360, which gives the bisector.
					AddTextLabelsToScene(scene, 
						label,	// cateogry label along with percent 
						pca,
						newCenterOriginal,
						breakDisplacement,
						firstSliceAngleDegree+endAngleDegree);
				}

				firstSliceAngleDegree=endAngleDegree;
			}

			#endregion

			bool hasParticipated=false;

			// If any explicitly broken row was folded into others, the others wedge is broken
			// instead.
			if (explicitlyBrokenSlices!=null && explicitlyBrokenSlices.Count>0) 
			{
				foreach(int colNumber in explicitlyBrokenSlices)
				{
					if (collectedRows.Contains(colNumber))
					{
						hasParticipated=true;
						break;
					}
				}
			}

			// The others wedge is drawn only when some rows were folded in and the threshold is
			// positive. It starts where the last regular wedge ended.
			if (this.othersCumulativeTotal>0 && pca.OthersCategoryPercent>0)
			{
				percent=Math.Abs(this.othersCumulativeTotal)*100/tempTotalVal;

				endAngleDegree = firstSliceAngleDegree + 180*Axis.DataToAngleLinear(
					0, tempTotalVal, 0, 2*Math.PI, Math.Abs(this.othersCumulativeTotal)
					)/Math.PI;
			
				// create a new center point that will go with the 
				// the breaking out of the slice
				newCenter=new Point(centerOriginal.X,centerOriginal.Y);
				breakDisplacement=radius;

				if(hasBrokenSlices)
				{
					breakDisplacement=	radius-(pca.BreakDistancePercentage*radius/100);
				}
                    
				if ( 
					pca.BreakAllSlices  || pca.BreakOthersSlice || hasParticipated
					)
				{
					newCenter=Axis.AngularToCartesianReverse(
						centerOriginal,
						(double)pca.BreakDistancePercentage,
						(endAngleDegree+firstSliceAngleDegree)*Math.PI/360
						);
				}

				center = new Vector3D();
				
				switch(Orientation)
				{
					case (int)PieOrientations.ZX:
					case (int)PieOrientations.XY:
					case (int)PieOrientations.YZ:
						center.x = newCenter.X;
						center.y = newCenter.Y;
						center.z = 0;
						break;
				}

				Color colorResult=colorModel.GetFillColor(othersCertifierIndex,column,cumulative);

				wedge = new Wedge3D(center, PieThickness, Orientation,
					(float)firstSliceAngleDegree, 
					(float)endAngleDegree,
					breakDisplacement,
					colorResult, colorResult,
					colorModel.GetOutlineColor(othersCertifierIndex, column,cumulative));

				
				// Row is set to rows, one past the last real row, so hit tests can tell the others
				// wedge apart from data rows.
				ChartCore.Environment["DATA_ROW"]=wedge.row=rows;
				ChartCore.Environment["DATA_COLUMN"]=wedge.column=column;

				wedge.hitMe = true;
				wedge.Value=this.othersCumulativeTotal;
				scene.Add(wedge);

				this.sliceCount++;
				// LABEL STUFF
				ChartCore.Environment["LABEL_RENDER_LOCATION"]=LabelRenderLocation.AboveLayers;
				
				if (pca.Labels.Format != PieLabelFormat.DataValue)
				{
					// The others label has an empty item label, and a resource string is appended
					// after the keywords are replaced.
					ChartCore.Environment[DefaultConstants.EnvItemLabel]="";
					ChartCore.Environment[DefaultConstants.EnvDataValue]=this.othersCumulativeTotal;

					wedge.Percent=ChartCore.Environment[DefaultConstants.EnvPercentValue]=percent;

					label = LabelFormatter.ReplaceKeywords(pca.Labels.FormatString);
					label+=SR.GetString("SR_19");

					AddTextLabelsToScene(scene, 
						label,	// cateogry label along with percent 
						pca,
						newCenter,
						breakDisplacement,
						firstSliceAngleDegree+endAngleDegree);
				}
				firstSliceAngleDegree=endAngleDegree;
			}
		}

		/// <summary>
		/// Converts to degrees and wraps the result into 0..360. For example, 3π gives 540, which
		/// becomes 180, and -π/2 gives -90, which becomes 270. An exact 360 is left as is.
		/// </summary>
		public double RadianToDegree(double theta)
		{
			double result=(theta*180)/Math.PI;
			while (result>360)
			{
				result-=360;
			}
			while (result < 0)
			{
				result +=360;
			}			
			return result;
		}


		public double DegreeToRadian(double degree)
		{
			return (degree/180)*Math.PI;
		}

		/// <summary>
		/// 	adds labels for the Pie Chart slices
		/// </summary>
		protected void AddTextLabelsToScene(SceneGraph scene, string labelStr, 
			PieChartAppearance pieApp,
			Point center, int radius, double theta)
		{

			// get the size of the string
			SizeF size;
			// The text size is padded by 2 pixels on each axis for the border box.
			size = Infragistics.UltraChart.Core.Util.Platform.GetStringSizePixels(labelStr,pieApp.Labels.Font);
			size.Width+=2;
			size.Height+=2;

			// final center after offsetting the leader lines
			int dimVal= (int)Math.Sqrt(
				(size.Width/2)*(size.Width/2)+
				(size.Height/2)*(size.Height/2));
				
			int leaderLength=(10);
			// The label centre is placed along the bisector at radius + 10 + dimVal + 30. The
			// leader line stops 30 short of it.
			Point cornerPoint=Axis.AngularToCartesianReverse(
				center,
				radius+leaderLength+dimVal+30,
				theta*Math.PI/360);
				
			// draw text
			LabelStyle lblStyle=new LabelStyle();
			lblStyle.Font=pieApp.Labels.Font;
			lblStyle.FontColor=pieApp.Labels.FontColor;


			lblStyle.HorizontalAlign=StringAlignment.Center;
			lblStyle.VerticalAlign=StringAlignment.Center;

			Vector3D vectorText=new Vector3D(cornerPoint.X,cornerPoint.Y,0);

			Text3D text=new Text3D(vectorText,labelStr,lblStyle);
						
			// draw line
			if(pieApp.Labels.LeaderLinesVisible)
			{
				// The leader runs from halfway out the wedge to just past its rim. It sits at z=1
				// so it draws over the wedge face.
				Point top=Axis.AngularToCartesianReverse(
					center,
					radius/2,
					theta*Math.PI/360);

				Point bottom=Axis.AngularToCartesianReverse(
					center,
					radius+leaderLength+dimVal,
					theta*Math.PI/360);
			
				LineStyle lnStyle=new LineStyle();
				lnStyle.DrawStyle=pieApp.Labels.LeaderDrawStyle;
				lnStyle.EndStyle=pieApp.Labels.LeaderEndStyle;
					
				Vector3D lineTop=new Vector3D(top.X,top.Y,1);
				Vector3D lineBottom=new Vector3D(bottom.X,bottom.Y,1);
				Line3D line=new Line3D(lineTop,lineBottom,lnStyle);
				line.drawThickness=pieApp.Labels.LeaderLineThickness;
				
				scene.Add(line);
			}

			// HANDLE USER-CUSTOMIZATION OF LABELS
			LineStyle lineStyle=new LineStyle(LineCapStyle.Flat,LineCapStyle.Flat,pieApp.Labels.BorderDrawStyle);
			Box box=new Box(lineStyle);
			box.drawColor=pieApp.Labels.BorderColor;
			box.drawThickness=pieApp.Labels.BorderThickness;
			box.fillColor=pieApp.Labels.FillColor;

			// With no border thickness, the border colour is set to match the fill, so no outline
			// shows.
			if (pieApp.Labels.BorderThickness==0)
			{
				box.drawColor=pieApp.Labels.FillColor;
			}

			//text uses box
			text.Envelope=box;

			scene.Add(text);
		}

		#endregion PUBLIC Members
		/// <summary>
		/// Returns -1 between SetData and the next fill; otherwise the number of wedges drawn,
		/// including any others wedge.
		/// </summary>
		public int GetSliceCount()
		{
			return this.sliceCount;
		}

		public double GetOthersValue()
		{
			return this.othersCumulativeTotal;
		}

		public override string GetDataInvalidMessage()
		{
		    return SR.GetString("SR_6");
		}
	}
}
