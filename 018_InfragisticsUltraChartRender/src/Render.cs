using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using Primitives = Infragistics.UltraChart.Core.Primitives;
using Styles = Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
	///<summary>
	/// Interface/abstract base class for all Renderers.
	/// </summary>
	public abstract class Render
	{
		/// <summary>
		/// Renders the specified Primitive Object to the specified 
		/// Graphics context.
		/// </summary>
		/// <param name="p">Primitive object to render</param>
		/// <param name="g">Graphics context used to render to</param>
		public abstract void Draw(Primitives.Primitive p, System.Drawing.Graphics g);


		/// <summary>
		/// Gets a linepen, based on the values, to process line drawing 
		/// on the image
		/// </summary>
		/// <param name="lineColor">Color of the pen</param>
		/// <param name="thickness">Thickness of the pen</param>
		/// <param name="lineStyle">Dash style of the pen</param>
		/// <returns>Pen instance with the specified attributes</returns>
		public static Pen GetLinePen(Color lineColor, int thickness, Styles.LineStyle lineStyle)
		{
			// The pen has a solid dash style and default caps unless the style below sets them;
			// the caller must dispose it.
			Pen objPen = new Pen(lineColor, (float)thickness);
			
			switch( lineStyle.DrawStyle )
			{	case Styles.LineDrawStyle.Dash:					objPen.DashStyle = DashStyle.Dash;				break;
				case Styles.LineDrawStyle.DashDot:				objPen.DashStyle = DashStyle.DashDot;			break;
				case Styles.LineDrawStyle.DashDotDot:			objPen.DashStyle = DashStyle.DashDotDot;		break;
				case Styles.LineDrawStyle.Dot:					objPen.DashStyle = DashStyle.Dot;				break;
			}

			switch( lineStyle.StartStyle )
			{	case Styles.LineCapStyle.Arrow:					objPen.StartCap	= LineCap.ArrowAnchor;			break;
				case Styles.LineCapStyle.Diamond:				objPen.StartCap	= LineCap.DiamondAnchor;		break;
				case Styles.LineCapStyle.Flat:					objPen.StartCap	= LineCap.Flat;					break;
				case Styles.LineCapStyle.Round:					objPen.StartCap	= LineCap.Round;				break;
				case Styles.LineCapStyle.RoundAnchor:			objPen.StartCap	= LineCap.RoundAnchor;			break;
				case Styles.LineCapStyle.Square:				objPen.StartCap = LineCap.Square;				break;
				case Styles.LineCapStyle.SquareAnchor:			objPen.StartCap = LineCap.SquareAnchor;			break;
				case Styles.LineCapStyle.Triangle	:			objPen.StartCap	= LineCap.Triangle;				break;
			}


			switch( lineStyle.EndStyle )
			{	case Styles.LineCapStyle.Arrow:					objPen.EndCap = LineCap.ArrowAnchor;			break;
				case Styles.LineCapStyle.Diamond:				objPen.EndCap = LineCap.DiamondAnchor;			break;
				case Styles.LineCapStyle.Flat:					objPen.EndCap = LineCap.Flat;					break;
				case Styles.LineCapStyle.Round:					objPen.EndCap = LineCap.Round;					break;
				case Styles.LineCapStyle.RoundAnchor:			objPen.EndCap = LineCap.RoundAnchor;			break;
				case Styles.LineCapStyle.Square:				objPen.EndCap = LineCap.Square;					break;
				case Styles.LineCapStyle.SquareAnchor:			objPen.EndCap = LineCap.SquareAnchor;			break;
				case Styles.LineCapStyle.Triangle:				objPen.EndCap = LineCap.Triangle;				break;
			}

			return(objPen);
		}
	}
}
