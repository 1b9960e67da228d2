/*
 * Builds the 3D chart's grid by adding three translucent back planes, three edge lines from the
 * origin, up to six axes along the box edges and a bounding box to a SceneGraph. SetChartType
 * picks which axes are linear and which are set axes for the chart type. It copies item label
 * formats from the X, X2 and Y axis appearances onto them and writes the formats back through
 * ResetAxisLabelFormat. FillSceneGraph then reads the layer's volume and data, gives each visible
 * axis its edge, label span, spacer, item count and labels, and lets the axis add its own
 * primitives. SetChartType must run before FillSceneGraph, because the axis and label style arrays
 * hold nulls until then.
 */
using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Renderer;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Data.Processing;
using Infragistics.UltraChart.Data.Series;
using Infragistics.UltraChart.Data.Util;
using engine=Infragistics.UltraChart.Core.PostEffects;
using Infragistics.UltraChart.Resources;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// This layer should draw a 3D grid for the chart.
	/// </summary>
	public class ThreeDGridLayer: ChartLayer3D
	{
		/// <summary>
		/// Corners of the grid box, set in FillSceneGraph. The suffix names which extents of volume
		/// the corner takes, so vxz is (volume.x, 0, volume.z).
		/// </summary>
		Vector3D v0,vx,vy,vz,vxy,vxz,vyz,vxyz;

		ChartType charttype=ChartType.PointChart;
		public bool zeroAlign=true;

		/// <summary>
		/// The six grid axes, indexed as in FillSceneGraph's startpoints and endpoints. The pairs
		/// (0,3), (1,4) and (2,5) are built alike, and each pair gets one label format.
		/// </summary>
		Axis3D[] AX=new Axis3D[6];
		/// <summary>
		/// Per-axis visibility flag. SetChartType sets all six to true, and FillSceneGraph skips
		/// any axis whose flag is false.
		/// </summary>
		bool[] VS=new bool[6];
		/// <summary>
		/// Per-axis label style, created in SetChartType with Rotate270 text and given its
		/// alignment in FillSceneGraph.
		/// </summary>
		LabelStyle[] ST=new LabelStyle[6];

		public Color XYPlaneColor=Infragistics.UltraChart.Resources.DefaultConstants.DefaultGrid3DxyPlaneColor;
		public Color XZPlaneColor = Infragistics.UltraChart.Resources.DefaultConstants.DefaultGrid3DxzPlaneColor;
		public Color YZPlaneColor = Infragistics.UltraChart.Resources.DefaultConstants.DefaultGrid3DyzPlaneColor;
		/// <summary>
		/// Alpha, out of 255, used for the three back planes drawn in FillSceneGraph.
		/// </summary>
		public byte  planeAlphaValue=150;

		public ThreeDGridLayer(IChartComponent component,ChartCore core):base(component,core)
		{
		}
		
		/// <summary>
		/// Gets the appearance for the layer.
		/// </summary>
		public override ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance(ChartAppearanceTypes.ThreeDGrid);
		}

		/// <summary>
		/// Replaces all six axes and label styles and sets every visibility flag back to true, so
		/// earlier axis objects and visibility changes are lost.
		/// </summary>
		public void SetChartType(ChartType type)
		{
			charttype=type;

			// XAxis2 formats are read here but used only in the column branch.
			AxisAppearance AX1a=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis);
			AxisAppearance AX2a=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis2);
			AxisAppearance AX3a=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.YAxis);

			for (int i=0; i<6; i++)
				VS[i]=true;
			for (int i=0; i<6; i++)
				ST[i]=new LabelStyle(DefaultConstants.DefaultAxisLabelFont,Color.Red,false,false,false,StringAlignment.Near,StringAlignment.Center,TextOrientation.Rotate270);

			switch (charttype)
			{
				// Any other 3D type (the pie and the heat map) takes the point layout: two set
				// axes and a vertical linear axis, as the bar-style branch of FillSceneGraph reads.
				default:
				case ChartType.PointChart:
					this.AX[1]=new LinearAxis3D(this.component,this.Core,AxisNumber.Z);
					this.AX[0]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[2]=new SetAxis3D(this.component,this.Core,AxisNumber.X,SetLabelAxisType.GroupBySeries);

					this.AX[4]=new LinearAxis3D(this.component,this.Core,AxisNumber.Z);
					this.AX[3]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[5]=new SetAxis3D(this.component,this.Core,AxisNumber.X,SetLabelAxisType.GroupBySeries);

					this.AX[4].AddStyle(AxisStyle.OrientationVertical);
					this.AX[1].AddStyle(AxisStyle.OrientationVertical);

					AX[5].itemLabelFormat=AX3a.Labels.ItemFormatString;
					AX[2].itemLabelFormat=AX3a.Labels.ItemFormatString;

					AX[0].itemLabelFormat=AX1a.Labels.ItemFormatString;
					AX[3].itemLabelFormat=AX1a.Labels.ItemFormatString;

					break;
				// Same placement as the point layout, except that the X set axes label
				// ContinuousData instead of GroupBySeries.
				case ChartType.StackBar:
				case ChartType.StackArea:
				case ChartType.StackLine:
					this.AX[1]=new LinearAxis3D(this.component,this.Core,AxisNumber.Z);
					this.AX[0]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[2]=new SetAxis3D(this.component,this.Core,AxisNumber.X,SetLabelAxisType.ContinuousData);

					this.AX[4]=new LinearAxis3D(this.component,this.Core,AxisNumber.Z);
					this.AX[3]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[5]=new SetAxis3D(this.component,this.Core,AxisNumber.X,SetLabelAxisType.ContinuousData);

					AX[0].itemLabelFormat=AX1a.Labels.ItemFormatString;
					AX[3].itemLabelFormat=AX1a.Labels.ItemFormatString;

					AX[5].itemLabelFormat=AX3a.Labels.ItemFormatString;
					AX[2].itemLabelFormat=AX3a.Labels.ItemFormatString;

					this.AX[4].AddStyle(AxisStyle.OrientationVertical);
					this.AX[1].AddStyle(AxisStyle.OrientationVertical);

					break;
				// Column layout: set axes on Z and Y, and a horizontal linear axis on X, with axis
				// 2 docked at the bottom and axis 5 at the top. The Y pair takes the XAxis format,
				// the X pair the YAxis format and the Z pair the XAxis2 format.
				case ChartType.ColumnChart:
					this.AX[0]=new SetAxis3D(this.component,this.Core,AxisNumber.Z,SetLabelAxisType.GroupBySeries);
					this.AX[1]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[2]=new LinearAxis3D(this.component,this.Core,AxisNumber.X);
				
					this.AX[3]=new SetAxis3D(this.component,this.Core,AxisNumber.Z,SetLabelAxisType.GroupBySeries);
					this.AX[4]=new SetAxis3D(this.component,this.Core,AxisNumber.Y,SetLabelAxisType.GroupBySeries);
					this.AX[5]=new LinearAxis3D(this.component,this.Core,AxisNumber.X);

					AX[1].itemLabelFormat=AX1a.Labels.ItemFormatString;
					AX[4].itemLabelFormat=AX1a.Labels.ItemFormatString;

					AX[5].itemLabelFormat=AX3a.Labels.ItemFormatString;
					AX[2].itemLabelFormat=AX3a.Labels.ItemFormatString;

					this.AX[2].AddStyle(AxisStyle.DockingStyleBottom);
					this.AX[5].AddStyle(AxisStyle.DockingStyleTop);

					AX[0].itemLabelFormat=AX2a.Labels.ItemFormatString;
					AX[3].itemLabelFormat=AX2a.Labels.ItemFormatString;

					AX[2].AddStyle(AxisStyle.OrientationHorizontal);
					AX[5].AddStyle(AxisStyle.OrientationHorizontal);
					break;
			}

			// Volume falls into the default branch above, but its formats are not written back to
			// the appearances.
			if (charttype != ChartType.Volume)
				this.ResetAxisLabelFormat();
		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			// i is never changed, so row 0 of ord is used. The corners map one to one onto p, and
			// the label span index 8+k is simply k.
			int i=0;
			base.FillSceneGraph(scene);

			// get colors
			ChartGridAppearance GA = (ChartGridAppearance)this.Core.component.GetChartAppearance(
				ChartAppearanceTypes.ChartGrid);

			// The eight corners of the box from the origin to volume. For example, with volume
			// (100,50,80), p[2] is (100,50,0) and p[7] is (0,50,80).
			Vector3D[] p = new Vector3D[8]
			{
				new Vector3D()										,new Vector3D(volume.x,0,0)
				,new Vector3D(volume.x,volume.y,0)					,new Vector3D(0,volume.y,0)
				,new Vector3D(0,0,volume.z)							,new Vector3D(volume.x,0,volume.z)
				,volume												,new Vector3D(0,volume.y,volume.z)

			};
			// Each row of ord lists corner indices 0–7 followed by the label span indices for the
			// six axes.
			int[,] ord=new int[,]
			{{0, 1, 2, 3, 4, 5, 6, 7,	0, 1, 2, 3, 4, 5},
			 {1, 2, 3, 0, 5, 6, 7, 4,	0, 1, 2, 3, 4, 5},
			 {3, 0, 1, 2, 7, 4, 5, 6,	0, 1, 2, 3, 4, 5},
			 {2, 3, 0, 1, 6, 7, 4, 5,	0, 1, 2, 3, 4, 5}};

			v0=p[ord[i,0]];vx=p[ord[i,1]]; vxy=p[ord[i,2]];	vy=p[ord[i,3]];
			vz=p[ord[i,4]];vxz=p[ord[i,5]];vxyz=p[ord[i,6]];vyz=p[ord[i,7]];

			// Back planes at z=0, y=0 and x=0, each filled with the chart grid's back color at
			// planeAlphaValue alpha.
			scene.Add(FennebexOff.Rectangle(v0,vx,vxy,vy,Color.FromArgb((int)planeAlphaValue,GA.BackColor)));
			scene.Add(FennebexOff.Rectangle(v0,vz,vxz,vx,Color.FromArgb((int)planeAlphaValue,GA.BackColor)));
			scene.Add(FennebexOff.Rectangle(v0,vy,vyz,vz,Color.FromArgb((int)planeAlphaValue,GA.BackColor)));

			// One-pixel lines from the origin along z, x and y.
			LineStyle ln=new LineStyle(LineCapStyle.UltraChartInternal,LineCapStyle.NoAnchor,LineDrawStyle.Solid);
			Line3D l1=new Line3D(v0,vz,ln);
			Line3D l2=new Line3D(v0,vx,ln);
			Line3D l3=new Line3D(v0,vy,ln);

			l1.drawThickness=1;
			l2.drawThickness=1;
			l3.drawThickness=1;

			scene.Add(l1);
			scene.Add(l2);
			scene.Add(l3);

			// complex code to create and render axis vectors.
			Vector3D[] startpoints=new Vector3D[6]{vy,vz,vz,vx,vx,vy};
			// Axis k runs from startpoints[k] to endpoints[k]: 0 along z at (0, y); 1 along y at
			// (0, z); 2 along x at (y=0, z); 3 along z at (x, y=0); 4 along y at (x, z=0); 5 along
			// x at (y, z=0).
			Vector3D[] endpoints=new Vector3D[6]{vyz,vyz,vxz,vxz,vxy,vxy};
			// labelspans[k] pairs with mx[k], the volume extent along that direction, which later
			// becomes SpanStart1 while SpanEnd1 is 0.
			Vector3D[]	labelspans=new Vector3D[6]
				{	Vector3D.YDir,Vector3D.ZDir,Vector3D.ZDir,
					Vector3D.XDir,Vector3D.XDir,Vector3D.YDir};

			

			// Spacer offsets of length sc: axes 0 and 1 point along minus x, axis 2 along z, axes
			// 3 and 4 along x, and axis 5 along y.
			float sc=20;
			Vector3D[] xc=new Vector3D[6]
			{
				Vector3D.Scale(sc,Vector3D.MinusXDir),
				Vector3D.Scale(sc,Vector3D.MinusXDir),
				Vector3D.Scale(sc,Vector3D.ZDir),
				Vector3D.Scale(sc,Vector3D.XDir),
				Vector3D.Scale(sc,Vector3D.XDir),
				Vector3D.Scale(sc,Vector3D.YDir)
			};
			float[] mx=new float[6]
				{volume.y,volume.z,volume.z,volume.x,volume.x,volume.y};


			// Axes 0–2 align labels Far and axes 3–5 Near. Only axes 2 and 5 switch to unrotated
			// text; the rest keep the Rotate270 set in SetChartType.
			ST[0].HorizontalAlign = StringAlignment.Far;
			ST[1].HorizontalAlign = StringAlignment.Far;
			ST[2].HorizontalAlign=StringAlignment.Far;ST[2].Orientation = TextOrientation.Unrotated;

			ST[3].HorizontalAlign=StringAlignment.Near;
			ST[4].HorizontalAlign=StringAlignment.Near;
			ST[5].HorizontalAlign=StringAlignment.Near;ST[5].Orientation=TextOrientation.Unrotated;

			// Item counts go to each layout's set axes. In the column layout, 0/3 take the row
			// count and 1/4 the column count. In the stack and point layouts, 0/3 take rows and
			// 2/5 take columns. Any other type swaps these, giving 0/3 columns and 2/5 rows.
			if (charttype == ChartType.ColumnChart)
			{
				this.AX[0].ItemCount =
					this.AX[3].ItemCount = data.GetRowCount();

				this.AX[1].ItemCount =
					this.AX[4].ItemCount = data.GetColumnCount();
			}
				// handle the stacked line stuff
			else if ( this.charttype == ChartType.StackBar	||
						this.charttype == ChartType.StackArea	||
						this.charttype == ChartType.StackLine	||
						this.charttype == ChartType.PointChart )
			{
				this.AX[0].ItemCount =
					this.AX[3].ItemCount = data.GetRowCount();

				this.AX[2].ItemCount =
					this.AX[5].ItemCount = data.GetColumnCount();
			}
			else 
			{
				this.AX[0].ItemCount =
					this.AX[3].ItemCount = data.GetColumnCount();

				this.AX[2].ItemCount =
					this.AX[5].ItemCount = data.GetRowCount();
			}


			// Every visible axis gets the same data range and spacings of 1, plus its own edge,
			// spans, spacer and style, before it draws itself.
			for (int k=0; k<6; k++)
				if (VS[k])
				{
					AX[k].SetData(data);
					AX[k].labelStyle=ST[k];
					AX[k].StartPoint=startpoints[k];
					AX[k].EndPoint=endpoints[k];
					AX[k].SpanStart1=mx[k];
					AX[k].SpanEnd1=0;
					AX[k].SpanPlane1=labelspans[ord[i,8+k]];
					// Each axis takes the whole data range, whether it is linear or a set axis.
					AX[k].DataMax=(float)data.GetDataMax();
					AX[k].DataMin=(float)data.GetDataMin();
					AX[k].InsetCount=1;
					AX[k].InterSeriesSpacing=1;
					AX[k].InterBarSpacing=1;
					AX[k].Spacer=xc[k];

					// Only one axis pair gets string labels, and they are always the row labels:
					// 0/3 in the column, stack and point layouts, and 2/5 otherwise.
					if (this.charttype == ChartType.ColumnChart)
					{
						// rows == x
						// cols == y

						if ( k == 0 || k == 3)						
						{
							// With 3 rows, StrLabels becomes a 3-element array holding the labels
							// of rows 0, 1 and 2.
							AX[k].StrLabels = new Object[data.GetRowCount()];
							for ( int o = 0; o < data.GetRowCount(); o++)
								AX[k].StrLabels[o] = data.GetRowLabel(o);
						}				
					}
						// handle the stacked line stuff
					else if ( this.charttype == ChartType.StackBar	||
								this.charttype == ChartType.StackArea	||
								this.charttype == ChartType.StackLine	||
								this.charttype == ChartType.PointChart)
					{
						// rows == x
						// cols == y

						if ( k == 0 || k == 3)						
						{
							AX[k].StrLabels = new Object[data.GetRowCount()];
							for ( int o = 0; o < data.GetRowCount(); o++)
								AX[k].StrLabels[o] = data.GetRowLabel(o);
						}
					}


						// this is a bar style
					else 
					{
						// cols == x
						// rows == y
						if (k==2 || k==5)						
						{
							AX[k].StrLabels = new Object[data.GetRowCount()];
							for (int u=0; u<data.GetRowCount(); u++)
								AX[k].StrLabels[u] = data.GetRowLabel(u);
						}
					}
							
					// The axis adds its own primitives only after all its settings above are in
					// place.
					AX[k].FillSceneGraph(scene);
				}

			scene.Add(new Epoch());
			
			// The box spans the whole volume, uses Color.Empty for both colors and has hitMe
			// false.
			Box3D box=new Box3D(new Vector3D(),volume,Color.Empty,Color.Empty);
			box.hitMe=false;
			scene.Add(box);

		}

		/// <summary>
		/// Copies axis label formats back into the Y, X and X2 axis appearances, choosing the axes
		/// by layout. Each appearance receives two writes, and the second one is the value that
		/// remains. AX must already be filled by SetChartType.
		/// </summary>
		public void ResetAxisLabelFormat()
		{
			// properly reset the axis values here since they can get garbled.						
			AxisAppearance AXa=null;
			// Column layout: YAxis ends up with AX[5]'s format, XAxis with AX[4]'s and XAxis2 with
			// AX[3]'s, which are the values SetChartType copied from those same appearances.
			if (this.charttype == ChartType.ColumnChart)
			{
				AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.YAxis);
				if ( null != AXa )
				{
					AXa.SetNoUpdate(true);
					AXa.Labels.ItemFormatString = AX[2].itemLabelFormat;
					AXa.Labels.ItemFormatString = AX[5].itemLabelFormat;
					AXa.SetNoUpdate(false);
				}
				AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis);
				if ( null != AXa )
				{
					AXa.SetNoUpdate(true);
					AXa.Labels.ItemFormatString = AX[1].itemLabelFormat;
					AXa.Labels.ItemFormatString = AX[4].itemLabelFormat;
					AXa.SetNoUpdate(false);
				}
				AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis2);
				if ( null != AXa )
				{
					AXa.SetNoUpdate(true);
					AXa.Labels.ItemFormatString = AX[0].itemLabelFormat;
					AXa.Labels.ItemFormatString = AX[3].itemLabelFormat;
					AXa.SetNoUpdate(false);
				}
				return;
			}
			
			// Other layouts: YAxis ends up with AX[5]'s format, XAxis with AX[3]'s and XAxis2 with
			// AX[1]'s.
			AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.YAxis);
			if ( null != AXa )
			{
				AXa.SetNoUpdate(true);
				AXa.Labels.ItemFormatString = AX[2].itemLabelFormat;
				AXa.Labels.ItemFormatString = AX[5].itemLabelFormat;
				AXa.SetNoUpdate(false);
			}
			AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis);
			if ( null != AXa )
			{
				AXa.SetNoUpdate(true);
				AXa.Labels.ItemFormatString = AX[0].itemLabelFormat;
				AXa.Labels.ItemFormatString = AX[3].itemLabelFormat;
				AXa.SetNoUpdate(false);
			}
			AXa=(AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.XAxis2);
			if ( null != AXa )
			{
				AXa.SetNoUpdate(true);
				AXa.Labels.ItemFormatString = AX[1].itemLabelFormat;
				AXa.Labels.ItemFormatString = AX[1].itemLabelFormat;
				AXa.SetNoUpdate(false);
			}
		}

		/// <summary>
		/// Overridden with an empty body, so this layer sets up no data filter.
		/// </summary>
		public override void SetupDataFilter()
		{

		}
	}
}
