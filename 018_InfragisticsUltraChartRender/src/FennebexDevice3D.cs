/*
 * Turns a flat instruction stream into a painted 3D chart. The stream holds opcodes, each followed
 * by its operands, plus a dictionary of style and shape objects that operands point to by integer
 * slot. Call Init, then Download to copy the stream from a FennebexGraphics3D, then Paint. Paint
 * fits a world transform around the Vector3D points, passes coordinates through it, gives each
 * instruction a depth, and draws in descending depth order so lower-depth items are painted over.
 * The program, InstructionPointer, zdepth and findex arrays are shared by Transform, Z_Sort and
 * Paint and must stay in step. HitTest works separately from segments and their depths.
 */
#region Using directives

using System.Drawing;
using System.Collections;
using System.Drawing.Printing;
using System.Drawing.Drawing2D;

using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Core.Rendering;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Core.Layout;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

#endregion Using directives



namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// FennebexDevice3D
	/// </summary>
	public partial class FennebexDevice3D
	{
		#region Fields
		/// <summary>
		/// When true, DrawFace3D instructions are skipped in the main pass and faces are drawn per
		/// DrawOff group instead.
		/// </summary>
		private bool MObjectWise	= false;
		private bool MFaceCulling	= false;
		private bool MWireFrame		= false;


		/// <summary>
		/// Flat instruction stream: each InstructionSet opcode is followed by float coordinates (x,
		/// y, z triples), counts, and integer slots into dictionary.
		/// </summary>
		private object[] program		= null;
		/// <summary>
		/// Shallow copy of program taken at Download, before any coordinates are transformed.
		/// </summary>
		private object[] programClone	= null;
		private object[] dictionary		= null;
		private object[] segments		= null;
		/// <summary>
		/// Depth per instruction ordinal, filled by Z_Sort.
		/// </summary>
		private float[]	 zdepth			= null;
		/// <summary>
		/// Draw order: instruction ordinals sorted by descending zdepth. It is all zeros after
		/// Download and is only replaced when there are two or more instructions.
		/// </summary>
		private int[]	 findex			= null;
		/// <summary>
		/// Maps each instruction ordinal to the program slot holding its opcode, so Paint can jump
		/// straight to any instruction in sorted order.
		/// </summary>
		private int[] InstructionPointer = null;

		private Matrix3D	worldXform;

		/// <summary>
		/// Counts opcodes, not slots, and sizes zdepth, findex and InstructionPointer.
		/// </summary>
		private int			TotalInstructions = 0;
		private bool		transformed = false;

		private RenderPointSet		renderpointset		= null;
		private RenderText			rendertext			= null;
		private RenderBox			renderbox			= null;

		/// <summary>
		/// Bounding box of Vector3D points, recomputed by FindBB on every Paint.
		/// </summary>
		private float				xmin				= float.MaxValue;
		private float				xmax				= float.MinValue;
		private float				ymin				= float.MaxValue;
		private float				ymax				= float.MinValue;
		private float				zmin				= float.MaxValue;
		private float				zmax				= float.MinValue;

		/// <summary>
		/// Target rectangle; its centre becomes the screen position of the bounding-box centre.
		/// </summary>
		private Rectangle			bounds				= Rectangle.Empty;

		private IChartComponent		component			= null;
		private View3DAppearance	viewApp				= null;
		/// <summary>
		/// Hull of the last segment examined by HitTest.
		/// </summary>
		private PointF[]			hull				= null;

		#endregion Fields

		#region Properties
		public bool ObjectWise
		{
			get
			{
				return this.MObjectWise;
			}
			set
			{
				this.MObjectWise = value;
			}
		}

		public bool FaceCulling
		{
			get
			{
				return this.MFaceCulling;
			}
			set
			{
				this.MFaceCulling = value;
			}
		}

		public bool WireFrame
		{
			get
			{
				return this.MWireFrame;
			}
			set
			{
				this.MWireFrame = value;
			}
		}

		public object[] Dictionary
		{
			get
			{
				return this.dictionary;
			}
			set
			{
				this.dictionary = value;
			}
		}

		public object[] Segments
		{
			get
			{
				return this.segments;
			}
			set
			{
				this.segments = value;
			}
		}

		public Rectangle Bounds
		{
			get
			{
				return this.bounds;
			}
			set
			{
				this.bounds = value;
			}
		}
		#endregion Properties

		#region Methods

		/// <summary>
		/// Returns the dictionary shape of the segment whose hull contains p and whose Depth is
		/// smallest. A strict comparison keeps the earlier segment on ties. Returns null when
		/// segments is null or nothing contains p.
		/// </summary>
		public PrimitiveShape HitTest( Point p )
		{
			PrimitiveShape shape = null;
			if ( this.segments != null )
			{
				Segment s;
				GraphicsPath gpath = new GraphicsPath();
				float min = float.MaxValue;
				for ( int seg = 0 ; seg < this.segments.Length ; seg++ )
				{
					s = ( Segment )this.segments[ seg ];
					if ( s != null )
					{
						this.hull = this.GetHull( s );
						if ( this.hull != null )
						{
							gpath.Reset();
							gpath.AddPolygon( this.hull );
							if ( gpath.IsVisible( p ) && s.Depth < min )
							{
								min = s.Depth;
								shape = ( PrimitiveShape )this.dictionary[ s.DictEntry ];
							}
						}
					}
				}
			}
			return shape;
		}

		/// <summary>
		/// Clears all downloaded state so that Download must run again before Paint.
		/// </summary>
		public void Init()
		{
			this.program		= null;
			this.programClone	= null;
			this.dictionary		= null;
			this.segments		= null;
			this.zdepth			= null;
			this.findex			= null;
			this.InstructionPointer = null;
			this.worldXform		= new Matrix3D();
			this.TotalInstructions = 0;
			this.transformed = false;
		}


		/// <summary>
		/// Copies the program, dictionary and segments out of graphics. It allocates the
		/// per-instruction arrays at TotalInstructions length, so that count must match the opcodes
		/// in the program.
		/// </summary>
		public void Download( FennebexGraphics3D graphics )
		{
			this.program			=	graphics.Program.ToArray();
			this.dictionary			=	graphics.Dictionary.ToArray();
			this.segments			=	graphics.Segments.ToArray();
			this.TotalInstructions	=	graphics.TotalInstructions;
			this.programClone		=	(object[])this.program.Clone();
			this.zdepth				=	new float [ this.TotalInstructions ];
			this.findex				=	new int [ this.TotalInstructions ];
			this.InstructionPointer	=	new int [ this.TotalInstructions ];
		}

		/// <summary>
		/// In-place Hoare-style quicksort of findex[left..right] by zdepth, in descending order. It
		/// uses the same partitioning as RecursiveSort.
		/// </summary>
		private void qs( int left , int right )
		{
			int mid   =  left;
			int point =  right;
			float middle		= this.zdepth[findex[ ( left + right ) / 2] ];
			while (mid <= point)
			{
				while ( ( this.zdepth [ findex [ mid ] ] > middle ) && (mid < right) )
					mid++;
				while ( ( middle > this.zdepth [ findex [ point ] ] ) && (point > left) )
					point--;
				if ( mid <= point )
				{
					int swap        = this.findex[ mid   ];
					this.findex[ mid   ] = this.findex[ point ];
					this.findex[ point ] = swap;
					mid++;
					point--;
				}
			}
			if (left < point)
				this.qs( left, point);
			if (mid < right)
				this.qs( mid, right);
		}


		/// <summary>
		/// Scans every slot, but only Vector3D opcodes contribute, so points inside polygons or
		/// lines do not affect the box. With no Vector3D, min and max keep their sentinels. Because
		/// float.MinValue is -float.MaxValue, the midpoints Paint derives from them come out as 0.
		/// </summary>
		private void FindBB()
		{
			this.xmax =  float.MinValue;
			this.ymax =  float.MinValue;
			this.zmax =  float.MinValue;

			this.xmin =  float.MaxValue;
			this.ymin =  float.MaxValue;
			this.zmin =  float.MaxValue;

			int PC = 0;
			InstructionSet instr;
			for( ; PC < this.program.Length ; PC++ )
			{
				if ( this.program[ PC ] is InstructionSet )
				{	
					instr = ( InstructionSet )this.program[ PC ];
					if ( instr == InstructionSet.Vector3D )
					{
						float x = ( float )this.program[ PC + 1 ];
						float y = ( float )this.program[ PC + 2 ];
						float z = ( float )this.program[ PC + 3 ];
						// Skips the three operands so they are not inspected as opcodes.
						PC += 3;
						if ( x < this.xmin ) this.xmin = x; 
						if( x > this.xmax ) this.xmax = x;
						
						if ( y < this.ymin ) this.ymin = y; 
						if( y > this.ymax ) this.ymax = y;
						
						if ( z < this.zmin ) this.zmin = z; 
						if( z > this.zmax ) this.zmax = z;
						
					}
				}
			}
		}

		/// <summary>
		/// Walks instructions by ordinal and passes each instruction's coordinate operands to
		/// worldXform.Transform. PC must end on the instruction's last slot, because the loop
		/// header's PC++ moves it onto the next opcode.
		/// </summary>
		private void Transform()
		{			
			if ( !this.transformed )
			{
				InstructionSet instr;
				int PC = 0;
				for( int ofs = 0 ; ofs < this.TotalInstructions; PC++, ofs++ )
				{
					instr	=	( InstructionSet )this.program[ PC ];
					this.InstructionPointer[ ofs ] =	PC;
					int len;
					switch ( instr )
					{
						// Layout: opcode, x1,y1,z1, x2,y2,z2, dictionary slot. Two points are
						// transformed, then PC lands on the slot.
						case InstructionSet.DeviceLine:   
							this.worldXform.Transform( this.program , ++PC , 2 );
							PC += 5;
							PC++;
							continue;

						// Layout: opcode, x,y,z, radius, dictionary slot. The radius is
						// transformed separately as a scalar.
						case InstructionSet.FillSphere:   
							this.worldXform.Transform( this.program , ++PC );
							PC += 2;
							PC ++;
							this.program[ PC ] = this.worldXform.Transform( ( float )this.program[ PC ] ) ;
							PC++;
							continue;

						// Same as FillSphere but with no dictionary slot, so PC stops on the
						// radius.
						case InstructionSet.DeviceSphere: 
							this.worldXform.Transform( this.program , ++PC );
							PC += 2;
							PC ++;
							this.program[ PC ] = this.worldXform.Transform( ( float )this.program[ PC ] ) ;
							continue;

						// Label and gravity box share the layout: opcode, x,y,z, dictionary slot.
						case InstructionSet.DeviceLabel: 
							this.worldXform.Transform( this.program , ++PC );
							PC += 2;
							PC ++;
							continue;
							
						case InstructionSet.DrawGravityBox: 
							this.worldXform.Transform( this.program , ++PC );
							PC += 2;
							PC ++;
							continue;

						// Layout: opcode, count, count triples, with no trailing slot; hence
						// 3*len-1 ends on the last z. Example: len 4 at opcode slot 10 gives
						// coordinates at 12..23, and PC ends at 23.
						case InstructionSet.DrawPolygon3D: 
							len = ( int )this.program[ ++PC ];
							this.worldXform.Transform( this.program , ++PC , len  );
							PC += 3 * len - 1;
							continue;

						// These three add a dictionary slot after the coordinates, so PC += 3*len
						// ends on that slot.
						case InstructionSet.FillPolygon3D: 
						case InstructionSet.DrawPolyline:  
						case InstructionSet.DrawPointSet	:
							len = ( int )this.program[ ++PC ];
							this.worldXform.Transform( this.program , ++PC , len  );
							PC += 3 * len;
							continue;
						
						// Layout: opcode, x,y,z. PC is moved to the z slot.
						case InstructionSet.Vector3D    : 
							this.worldXform.Transform( this.program , ++PC );
							float x = ( float )this.program[ PC ];
							float y = ( float )this.program[ ++PC ];
							PC++;
							continue;

						// Layout: opcode, dictionary slot of a Face; no coordinates of its own are
						// transformed.
						case InstructionSet.DrawFace3D  :
							len = ( int )this.program[ ++PC ];
							Face f = ( Face )this.dictionary[ len ];
							continue;

						// Layout is four slots: opcode, face count, int[] of face instruction
						// offsets, and one more.
						case InstructionSet.DrawOff     : 
							PC += 3;
							continue;
						
						// Any other opcode is treated as having no operands.
						default :
							continue;
					}
				}
			}
			
		}

		/// <summary>
		/// Records each opcode slot in InstructionPointer and gives each instruction a depth. Lines
		/// use the end point's z and point-like items use their z. Polygons, polylines and point
		/// sets use their largest z. Vector3D and DrawOff do not set minz, so they inherit the
		/// previous instruction's depth, or float.MinValue for the first.
		/// </summary>
		private void Z_Sort()
		{
			InstructionSet instr;
			int PC = 0;
			int ofs, len;
			float minz = float.MinValue;
			for ( ofs = 0 ; ofs < this.TotalInstructions; ofs++ )
			{
				instr = ( InstructionSet )this.program[ PC ];
				this.InstructionPointer[ ofs ] = PC;
				switch ( instr )
				{
					case InstructionSet.DeviceLine   :   
						PC++;
						PC += 5;
						minz = ( float )this.program[ PC ];
						PC ++;
						break;

					case InstructionSet.FillSphere   :   
						PC++;
						PC += 2;
						minz = ( float )this.program[ PC ];
						PC ++;
						PC ++;
						break;
					case InstructionSet.DeviceSphere :   
						PC++;
						PC += 2;
						minz = ( float )this.program[ PC ];
						PC ++;
						// The sphere radius was already transformed in Transform, so it is left
						// as it is here.
						break;

					case InstructionSet.DeviceLabel : 
						PC++;
						PC += 2;
						minz = ( float )this.program[ PC ];
						PC ++;
						break;
							
					case InstructionSet.DrawGravityBox : 
						PC++;
						PC += 2;
						minz = ( float )this.program[ PC ];
						PC ++;
						break;
						
					case InstructionSet.DrawPolygon3D: 
						len = ( int )this.program[ ++PC ];
						PC ++;
						minz = float.MinValue;
						for( int p = 0  ; p < len ; p++ )
						{
							if ( minz < ( float )this.program[ PC + p * 3 + 2 ] ) minz = ( float )this.program[ PC + p * 3 + 2 ];
						}
						PC += 3 * len - 1;
						break;

					case InstructionSet.FillPolygon3D: 
						len = ( int )this.program[ ++PC ];
						PC ++;
						minz = float.MinValue;
						for( int p = 0  ; p < len ; p++ )
						{
							if ( minz < ( float )this.program[ PC + p * 3 + 2 ] ) minz = ( float )this.program[ PC + p * 3 + 2 ];
						}
						PC += 3 * len ;
						break;

					case InstructionSet.DrawPolyline:  
						len = ( int )this.program[ ++PC ];
						PC ++;
						minz = float.MinValue;
						for( int p = 0  ; p < len ; p++ )
						{
							if ( minz < ( float )this.program[ PC + p * 3 + 2 ] ) minz = ( float )this.program[ PC + p * 3 + 2 ];
						}
						PC += 3 * len ;
						break;

					case InstructionSet.DrawPointSet	:
						len = ( int )this.program[ ++PC ];
						PC ++;
						minz = float.MinValue;
						for( int p = 0  ; p < len ; p++ )
						{
							if ( minz < ( float )this.program[ PC + p * 3 + 2 ] ) minz = ( float )this.program[ PC + p * 3 + 2 ];
						}
						PC += 3 * len ;
						break;

					case InstructionSet.Vector3D    : 
						PC += 3;
						break;

					// Face depth is the sum, not the mean, of its vertex z values, so faces with
					// more vertices sort deeper. Example: z values 1, 2, 3 give 6. Each Face.index
					// entry is a program offset whose z sits two slots later.
					case InstructionSet.DrawFace3D  :
						PC ++;
						len = ( int )this.program[ PC ];
						Face f = ( Face )this.dictionary[ len ];
						minz = float.MinValue;
						float sumz = 0;
						for ( int i = 0; i < f.index.Length ; i++ )
						{
							len = f.index[ i ];
							sumz += ( float )this.program[ len + 2 ];
						}
						minz = sumz;
						break;

					case InstructionSet.DrawOff     : 
						PC += 3;
						break;
				}
				// Advances past the instruction's last operand onto the next opcode.
				PC++;
				this.zdepth[ ofs ]	=	minz;
			}
			// Sorting is skipped for zero or one instruction: GetSortedOrder would index an empty
			// array, and for one instruction the zeroed findex {0} is already correct.
			if (this.TotalInstructions > 1)
			{
				this.findex = this.GetSortedOrder( this.zdepth );
			}
		}

		/// <summary>
		/// Sums GetFaceZ over the faces of a DrawOff block, using the same layout DrawOff reads.
		/// </summary>
		private float GetOFFZ( int PC )
		{
			float maxz = 0;
			int nFace = ( int ) this.program[ ++PC ];
			int[] faceIndices = ( int[] )this.program[ ++PC ];
			
			for ( int i = 0 ; i < nFace ; i++ )
			{
				float z = this.GetFaceZ( faceIndices[ i ] );
				maxz += z;

			}
			return maxz;
		}

		/// <summary>
		/// Builds the world transform, runs Transform and Z_Sort in that order, then draws in
		/// findex order. Because PC is reloaded from InstructionPointer every iteration, where a
		/// case leaves PC does not matter. The pen variable carries over between instructions:
		/// DeviceSphere and DrawPolygon3D use whichever pen the last line or polyline set, or the
		/// initial black one.
		/// </summary>
		public void Paint( Graphics g )
		{
			InstructionSet instr;
			float x, y, z;
			int i, len, index;
			float startX = 0;
			float startY = 0;
			Pen pen				=  new Pen( Color.Black , 1 );
			Font font			=	new System.Drawing.Font( "Sherif" , 8 );
			Brush tbrush		=	new System.Drawing.SolidBrush( Color.DarkSlateBlue );
			
			this.viewApp 		=	 ( View3DAppearance  )this.component.GetChartAppearance( ( ChartAppearanceTypes.Chart3DAppearance ) );


			this.FindBB();
			float dimx, dimy, dimz, maxdim, midx, midy, midz;

			dimx  =  ( this.xmax - this.xmin );
			dimy  =  ( this.ymax - this.ymin );
			dimz  =  ( this.zmax - this.zmin );
			
			maxdim = ( dimx > dimy ) ? dimx : dimy ;
			maxdim = (dimz > maxdim ) ? dimz : maxdim;
			midx = ( this.xmax + this.xmin ) / 2;
			midy = ( this.ymax + this.ymin ) / 2;
			midz = ( this.zmax + this.zmin ) / 2;
			
			// Order matters: centre the box on the origin, rotate about X, Y, then Z, scale, then
			// move to the bounds centre. Scale is a percentage, so 150 gives a factor of 1.5.
			// Bounds (0,0,400,300) place the centre at (200,150), using integer halving.
			this.worldXform.Unit();
			this.worldXform.Translate( -midx , -midy , -midz  );
			this.worldXform.Xrot ( this.viewApp.XRotation );
            this.worldXform.Yrot ( this.viewApp.YRotation );
			this.worldXform.Zrot ( this.viewApp.ZRotation );
			this.worldXform.Scale(  this.viewApp.Scale / 100);
			this.worldXform.Translate(bounds.X + bounds.Width / 2, bounds.Y + bounds.Height / 2, 0);

			this.Transform();
			this.Z_Sort();
			

			int PC				=	0;
			for ( int l = 0 ; l < this.TotalInstructions ; PC++, l++ )
			{
				// Jumps to the next instruction in descending-depth order.
				PC = this.InstructionPointer[ this.findex[l] ];
				
				instr = ( InstructionSet )this.program[ PC ];
				switch ( instr )
				{
					
					// The z slots are skipped because drawing uses only projected x and y.
					case InstructionSet.DeviceLine   :   
						
						startX = ( float )this.program[ ++PC ];
						startY = ( float )this.program[ ++PC ];
						PC++;
						x      = ( float )this.program[ ++PC ];
						y      = ( float )this.program[ ++PC ];
						PC++;
						
						index	=	( int )this.program[ ++PC ] ;
						Line3D line3d = ( Line3D )this.dictionary[ index ];
						pen = Render.GetLinePen( line3d.drawColor, line3d.drawThickness, line3d.lineStyle);
						g.DrawLine( pen , startX, startY , x , y );
						continue;

					case InstructionSet.DeviceSphere :   
						startX = ( float )this.program[ ++PC ];
						startY = ( float )this.program[ ++PC ];
						PC++;
						x      = ( float )this.program[ ++PC ];
						// The ellipse box is the centre minus the radius, at twice the radius.
						// Example: centre (50,40) with radius 10 gives a box at (40,30), 20 by 20.
						g.DrawEllipse( pen , startX - x , startY - x, 2*x , 2*x );
						continue;

					case InstructionSet.FillSphere   :   
						startX = ( float )this.program[ ++PC ];
						startY = ( float )this.program[ ++PC ];
						PC++;
						x      = ( float )this.program[ ++PC ];
						int ptr;
						ptr    = ( int )this.program[ ++PC ];
						object circle = this.dictionary [ ptr ];
						// A Sphere entry is filled and outlined, a bare Color is only filled, and
						// any other entry draws nothing.
						if ( circle is Sphere )
						{
							g.FillEllipse( new SolidBrush( ( ( Sphere )circle ).fillColor ) , startX - x , startY - x, 2*x , 2*x );
							g.DrawEllipse( new Pen( ( ( Sphere )circle ).drawColor ) , startX - x , startY - x, 2*x , 2*x );
						}
						else if ( circle is Color )
						{
							g.FillEllipse( new SolidBrush( ( Color )circle )  , startX - x , startY - x, 2*x , 2*x );
						}
						
						continue;
							
					case InstructionSet.DrawGravityBox : 
						startX = ( float )this.program[ ++PC ];
						startY = ( float )this.program[ ++PC ];
						PC ++; 	
						int  gbid = ( int )this.program[ ++PC ];
						object rectObject = this.dictionary[ gbid ];
						// Entries other than Box3D draw nothing.
						if ( rectObject is Box3D )
						{
							Box3D rc = ( Box3D )rectObject;
							
							this.renderbox.Draw( new Box( new Point( ( int )startX , ( int )startY) , 100, 50) , g );
							g.DrawString("Robin",font, tbrush, startX, startY);
						}

						continue;

					case InstructionSet.DeviceLabel : 
						startX = ( float )this.program[ ++PC ];
						startY = ( float )this.program[ ++PC ];
						PC ++; 	
						int  labelEntry = ( int )this.program[ ++PC ];
						object legend = this.dictionary[ labelEntry ];
						// A Text3D is moved to the projected point, truncated to whole pixels,
						// before rendering. Any other object is drawn as its ToString text.
						if ( legend is Text3D )
						{
							Text3D lgnd = ( Text3D )legend;
							lgnd.bounds.X = ( int )startX;
							lgnd.bounds.Y = ( int )startY;
							this.rendertext.Draw( lgnd , g );

						}
						else
							g.DrawString(legend.ToString( ),font,
								tbrush,startX,startY);
						continue;
						
					// Drawn as an outline with the current pen; this instruction has no dictionary
					// slot.
					case InstructionSet.DrawPolygon3D: 
						len = ( int )this.program[ ++PC ];
						PC ++;
						PointF[] polyList = new PointF[ ( uint )len ];
						for ( i = 0 ; i < polyList.Length ; i++ )
						{
							polyList[ i ].X = ( float )this.program[ PC + i * 3 ];
							polyList[ i ].Y = ( float )this.program[ PC + i * 3 + 1 ];
						}
						g.DrawPolygon( pen , polyList );
						PC += 3 * len - 1;
						continue;

					case InstructionSet.FillPolygon3D: 
						len = ( int )this.program[ ++PC ];
						PC ++;
						PointF[] fillPolyList = new PointF[ ( uint )len ];
						for ( i = 0 ; i < fillPolyList.Length ; i++ )
						{
							fillPolyList[ i ].X = ( float )this.program[ PC + i * 3 ];
							fillPolyList[ i ].Y = ( float )this.program[ PC + i * 3 + 1 ];
						}
						PC += 3 * len ;
						ptr = (int)this.program[ PC ];
						// The dictionary entry after the coordinates must be a Color.
						g.FillPolygon( new SolidBrush( ( System.Drawing.Color )this.dictionary[ ptr ] ) , fillPolyList );
						continue;

					case InstructionSet.DrawPolyline:  
						len = ( int )this.program[ ++PC ];
						PC ++;
						PointF[] polyLine = new PointF[ ( uint )len ];
						for ( i = 0 ; i < polyLine.Length ; i++ )
						{
							polyLine[ i ].X = ( float )this.program[ PC + i * 3 ];
							polyLine[ i ].Y = ( float )this.program[ PC + i * 3 + 1 ];
						}
						PC += 3 * len ;
						ptr = (int)this.program[ PC ];
						Polyline3D polyline = (Polyline3D)this.dictionary[ ptr ];
						pen		= Render.GetLinePen( polyline.drawColor, polyline.drawThickness, polyline.lineStyle);
						g.DrawLines( pen , polyLine );
						continue;

					case InstructionSet.DrawPointSet	:
						len = ( int )this.program[ ++PC ];
						PC ++;
						DataPoint[] datapoint = new DataPoint[ ( uint )len ];
						// The dictionary slot is read before the loop. The PointSet3D must have at
						// least len points, because colours are copied by position. Coordinates
						// are truncated to whole pixels.
						PointSet3D pointset3d = ( PointSet3D )this.dictionary[ ( int )this.program[ PC + ( 3 * len ) ] ];
						for ( i = 0 ; i < datapoint.Length ; i++ )
						{
							datapoint[ i ] = new DataPoint( ( int )( float )this.program[ PC + i * 3 ] , ( int )( float )this.program[ PC + i * 3 + 1 ] );
							datapoint[ i ].drawColor = pointset3d.points[ i ].drawColor;
						}
						PC += 3 * len ;
						PointSet pointset = new PointSet( datapoint ,  pointset3d.icon , pointset3d.iconSize  );
						this.renderpointset.Draw( pointset , g );

						continue;

					// Drawing nothing here: Vector3D only supplies vertices for faces and the
					// bounding box.
					case InstructionSet.Vector3D    : 
						continue;

					case InstructionSet.DrawFace3D  :
						// In object-wise mode, faces are drawn by their DrawOff group instead, so
						// drawing them here too would paint them twice.
						if ( this.ObjectWise )
							continue;
						this.DrawFace( PC , g );
						continue;
						

					case InstructionSet.DrawOff     : 
						
						// PC is advanced past the DrawOff operands.
						if ( this.ObjectWise )
							this.DrawOff( PC , g );
						PC += 3;
						break;
				}
				
				
			}
		}

		/// <summary>
		/// Like GetFaceZ, but returns the largest vertex z instead of the sum.
		/// </summary>
		private float GetFaceZ1( int PC )
		{
			float maxz = float.MinValue;
			int index = (int) this.program[ ++PC ];
			Face f = ( Face ) this.dictionary[ index ];
			for ( int i = 0 ; i < f.index.Length ; i++ )
			{
				index = f.index [ i ];
				if ( maxz < ( float )this.program[ index + 2 ] )
					maxz = ( float )this.program[ index + 2 ];
			}
			return maxz;
		}



		/// <summary>
		/// PC must be the slot of a DrawFace3D opcode; the next slot names the Face whose vertex z
		/// values are summed.
		/// </summary>
		private float GetFaceZ( int PC )
		{
			float sumz = 0;
			int index = (int) this.program[ ++PC ];
			Face f = ( Face ) this.dictionary[ index ];
			for ( int i = 0 ; i < f.index.Length ; i++ )
			{
				index = f.index [ i ];
				sumz += ( float )this.program[ index + 2 ];
			}
			return sumz;
		}


		/// <summary>
		/// Returns positions into sortedIndex ordered by descending face depth, not the face
		/// offsets themselves. Each entry must be the program offset of a DrawFace3D opcode.
		/// </summary>
		private int[] subFaceSort( int[] sortedIndex)
		{
			
			float[] zsort	= new float [ sortedIndex.Length ];
			int[] findex	= new int	[ sortedIndex.Length ];
			int ofs			= 0;
			float z;
			for ( int ptr = 0 ; ptr < sortedIndex.Length ; ptr++ )
			{
				ofs = sortedIndex[ ptr ];
				
				z = this.GetFaceZ( ofs );
				findex[ ptr ] = ptr;
				zsort[ ptr ] = z;
			}
			return this.GetSortedOrder( zsort );
			
		}

		/// <summary>
		/// Sorts the whole array and returns index positions, leaving orderParam unchanged.
		/// Example: depths [1,5,3] give [1,2,0].
		/// </summary>
		private int[] GetSortedOrder( float[] orderParam )
		{
			return this.GetSortedOrder( orderParam , 0 , orderParam.Length - 1);
		}
		/// <summary>
		/// Starts from the identity permutation, so only positions left..right are reordered.
		/// </summary>
		private int[] GetSortedOrder( float[] orderParam , int left , int right )
		{
			int[] indexer		= new int[ orderParam.Length ];
			for ( int i = 0 ; i < indexer.Length ; i++ )
				indexer[i] = i;
			
			this.RecursiveSort( ref indexer , orderParam , left , right );
			return indexer;
		}

		/// <summary>
		/// Hoare-style partition around the middle element's value. Larger values move left, giving
		/// descending order. Equal values may be swapped, so the order among ties is not kept.
		/// </summary>
		private void RecursiveSort(ref int[] indexer , float[] orderParam , int left , int right )
		{
			int mid   =  left;
			int point =  right;
			float middle		= orderParam[indexer[ ( left + right ) / 2] ];

			while (mid <= point)
			{
				while ( ( orderParam [ indexer [ mid ] ] > middle ) && (mid < right) )
					mid++;
				while ( ( middle > orderParam [ indexer [ point ] ] ) && (point > left) )
					point--;
				if ( mid <= point )
				{
					int swap				= indexer[ mid   ];
					indexer[ mid   ] = indexer[ point ];
					indexer[ point ] = swap;
					mid++;
					point--;
				}
			}
			if (left < point)
				this.RecursiveSort( ref indexer , orderParam , left , point );
			if (mid < right)
				this.RecursiveSort( ref indexer , orderParam , mid , right);
		}

		/// <summary>
		/// Draws the faces of one object from the highest summed depth down, so within the object
		/// lower-depth faces paint last.
		/// </summary>
		private void DrawOff( int PC , Graphics g)
		{
			int len = ( int )this.program[ ++PC ];
			int[] faceIndices = ( int[] )this.program[ ++PC ];
			
			int[] face = subFaceSort( faceIndices );
			for ( int i = 0 ; i < len ; i++ )
			{
				this.DrawFace( faceIndices[ face[ i ] ] , g );
			}

		}

		public void Summary( string whenToPrint, object[] codeSegment)
		{
		}

		/// <summary>
		/// Gift-wrapping hull. It starts from the point with the smallest Y (the first one on
		/// ties), then repeatedly takes as next the point that no other point lies on the positive
		/// side of, by area. The walk stops on returning to the start or after pts.Length+1 steps,
		/// which bounds degenerate input. A closed hull lists the start point at both ends. Fewer
		/// than two points give null.
		/// </summary>
		public System.Drawing.PointF[] GetHull( System.Drawing.PointF[] pts )
		{
			if ( pts.Length <= 1 )
				return null;

			ArrayList list = new ArrayList();
			
			
			PointF mintop = pts[ 0 ];
			for ( int i = 1 ; i < pts.Length ; i++ )
			{
				if ( pts[ i ].Y < mintop.Y )
					mintop = pts[ i ];
			}
			
			list.Add( mintop );
			PointF current = mintop;
			int hullvertices = 0;
			int j;
			PointF next;
			do
			{
				// The first candidate must differ from current, or area would be zero for every
				// comparison.
				int jstart = ( pts[ 0 ] == current ) ? 1 : 0;
				next = pts[ jstart ];
				
				for ( j = jstart + 1 ; j < pts.Length ; j++ )
				{
					if ( pts[ j ] != current )
					{
						if ( this.area( current , next , pts[ j ] ) > 0 )
							next = pts[ j ];
					}
				}
				list.Add( next );
				current = next;
				hullvertices++;
			} while ( ( hullvertices <= pts.Length ) && ( current != mintop ) );
			PointF[] hull = ( PointF[] )list.ToArray( typeof( PointF ) );
			return hull;

		}

		/// <summary>
		/// Twice the signed area of triangle abc, by the sum of cross products. Example: (0,0),
		/// (1,0), (0,1) gives 1. The sign shows which side of a→b the point c lies on.
		/// </summary>
		private float area( PointF a , PointF b , PointF c )
		{
			return ( float )( ( b.X * c.Y - b.Y * c.X ) + ( c.X * a.Y - c.Y * a.X ) + ( a.X * b.Y - a.Y * b.X) );
		}



		#endregion Methods
	}
}
