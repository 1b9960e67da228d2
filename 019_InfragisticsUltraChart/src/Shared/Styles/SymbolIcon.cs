/*
 * Thirteen distinct symbol icons, counting from Character 0 up to None 12.
 */
using System;

namespace Infragistics.UltraChart.Shared.Styles {

	public enum SymbolIcon
	{
		Character,
		Random,
		Plus,
		X,
		Triangle,
		Square,
		Circle,
		Diamond,
		UpsideDownTriangle,
		Auto, HollowSquare, Invalid, None
	}
}
