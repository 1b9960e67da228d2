// Namespaces that the chart files name in using lines and that hold no types of their own.
namespace Infragistics.Shared.Serialization { }
namespace Infragistics.UltraChart.Core.Styles { }
namespace Infragistics.UltraChart.Core.Style { }
namespace Infragistics.UltraChart.Core.Layout { }
namespace Infragistics.UltraChart.Core.Graphics { }
namespace Infragistics.UltraChart.Core.Renderer { }
namespace Infragistics.UltraChart.Core.Rendering { }
namespace Infragistics.UltraChart.Core.PostEffects { }
namespace Infragistics.UltraChart.Core.PRO.Util { }
namespace Infragistics.UltraChart.Data.Processing { }
namespace Infragistics.UltraChart.Data.Series { }
namespace Infragistics.UltraChart.Data.Util { }
namespace Infragistics.UltraChart.Data.Primitives { }
namespace Infragistics.UltraChart.Shared.Serializer { }
namespace Infragistics.UltraChart.Shared.Serializers { }
