using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Symbol is the primitive used to represent 
	/// 2-dimensional symbols.
	/// </summary>
	public class Symbol : Primitive 
	{
		#region Public Class Fields

		/// <summary> The color used to represent transparency in Color masks.</summary>
		public static readonly Color MaskColor=Color.Transparent;

		#endregion Public Class Fields

		#region Public Instance Fields
		/// <summary>The location to draw the symbol.</summary>
		public	Point point;
		/// <summary>The icon to draw.</summary>
		public	SymbolIcon icon = SymbolIcon.Invalid;
		/// <summary>The size to draw the symbol.  If using a font symbol icon, this represents the relative size.</summary>
		public	SymbolIconSize iconSize = SymbolIconSize.SizeNormal;
		/// <summary>The color to used to fill the symbol.  By default this is the same color as the line color.</summary>
		public	Color fillColor = Color.Red;
		#endregion Public Instance Fields
		#region Construction/Destruction

		/// <summary>  Constructs a Symbol object.  Use methods to set all fields.</summary>
		public Symbol()
			{;}
		
		/// <summary>Constructs a Symbol object with the specified field values.</summary>
		/// <param name="centerPoint">The point around which the symbol will be drawn.</param>
		/// <param name="icon">A SymbolIcon identifying which symbol to draw.</param>
		/// <param name="iconSize">The size of the symbol to draw.</param>
		/// <returns>A Symbol object.</returns>
		public Symbol( Point centerPoint, SymbolIcon icon, SymbolIconSize iconSize )
		{
			// The fill color is not set here and keeps its field default of red.
			this.point = centerPoint;
			this.icon = icon;
			this.iconSize = iconSize;
		}
		public Symbol(SymbolIcon icon, SymbolIconSize iconSize) { this.icon = icon; this.iconSize = iconSize; }
		#endregion

	}
}
