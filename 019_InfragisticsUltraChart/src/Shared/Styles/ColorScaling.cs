/*
 * Scaling modes 0 to 4; Lighter, Darker and LightDark alias Increasing, Decreasing and
 * Oscillating.
 */
using System;

namespace Infragistics.UltraChart.Shared.Styles 
{
	public enum ColorScaling
	{
		None,
		Increasing,
		Decreasing,
		Oscillating,
		Random,
		Lighter = Increasing, Darker = Decreasing, LightDark = Oscillating
	}
}
