using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Symbol is the primitive used to represent 
	/// 3-dimensional symbols.
	/// </summary>
	public class Symbol3D : Primitive 
	{
		#region Public Instance Fields
		/// <summary>The location to draw the symbol.</summary>
		public	Vector3D point;
		/// <summary>The icon to draw.</summary>
		public	SymbolIcon icon = SymbolIcon.Invalid;
		/// <summary>The size to draw the symbol.</summary>
		public	SymbolIconSize iconSize = SymbolIconSize.SizeNormal;
		/// <summary>The color to used to fill the symbol.  By default this is the same color as the line color.</summary>
		public	Color fillColor = Color.Red;
		#endregion Public Instance Fields
		#region Construction/Destruction

		/// <summary>  Constructs a Symbol3D object.  Use methods to set all fields.</summary>
		public Symbol3D()
			{;}
		
		/// <summary>Constructs a Symbol3D object with the specified field values.</summary>
		/// <param name="centerPoint">The point around which the symbol will be drawn.</param>
		/// <param name="icon">A SymbolIcon identifying which symbol to draw.</param>
		/// <param name="iconSize">The size of the symbol to draw.</param>
		/// <returns>A Symbol object.</returns>
		public Symbol3D( Vector3D centerPoint, SymbolIcon icon, SymbolIconSize iconSize )
		{
			// The fill color keeps its field default of red.
			this.point = centerPoint;
			this.icon = icon;
			this.iconSize = iconSize;
		}

		/// <summary>Constructs a Symbol object with the specified field values.</summary>
		/// <param name="icon">A SymbolIcon identifying which symbol to draw.</param>
		/// <param name="iconSize">The size of the symbol to draw.</param>
		/// <returns>A Symbol object.</returns>
		public Symbol3D( SymbolIcon icon, SymbolIconSize iconSize )
		{
			// A new origin vector per instance, so later changes to this point never affect other
			// symbols.
			this.point = new Vector3D(0,0,0);
			this.icon = icon;
			this.iconSize = iconSize;
		}
		#endregion

	}
}
