/*
 * Declares StreamWriter as a ChartWriter subclass that adds only an empty public constructor, so
 * all of its behaviour comes from ChartWriter.
 */
using System.IO;

using Infragistics.UltraChart.Core.Layers;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Shared.Serializer;

namespace Infragistics.UltraChart.Render
{
  public class StreamWriter : ChartWriter
  {
    public StreamWriter()
    {
    }
  }
}
