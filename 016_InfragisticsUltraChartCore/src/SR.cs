using System;
using System.Resources;
using System.Threading;
using System.Globalization;

namespace Infragistics.UltraChart.Core {
	// Facade for accessing string resources in an assembly.  Uses ResourceManager to obtain strings.
	internal sealed class SR {
		ResourceManager resources = null;

		private SR() {
			// Load resource manager for string resources in assembly.
			String resourceName = "Infragistics.UltraChart.Core.Strings";
			resources = new ResourceManager(resourceName, GetType().Assembly);
		}

		// Gets this assembly's static facade -- create one if necessary
		static SR GetLoader() {
			// Double-checked lock: the outer test skips locking once the loader exists, and the
			// inner test stops two threads that both saw null from each building one.
			if (loader == null) {
				Type t = typeof(SR);
				Monitor.Enter(t);
				try {
					if (loader == null) {
						loader = new SR();
					}
				} 
				finally {
					Monitor.Exit(t);
				}
			}
			return loader;
		}

		// Return value for given resource key -- falls back to parent assembly automatically.
		public static string GetString(String name) {
			return GetString(null, name);
		}
		public static string GetString(String name, params Object[] args) {
			return GetString(null, name, args);
		}
		public static string GetString(CultureInfo culture, String name) {
			return GetString(culture, name, null);
		}
		/// <summary>
		/// Format arguments apply only when at least one is passed, so a string with braces is
		/// returned unchanged otherwise. A null culture uses the current UI culture.
		/// </summary>
		public static string GetString(CultureInfo culture, String name, params Object[] args) {
			SR sys = GetLoader();
			if (sys == null) return null;
			String txt = sys.resources.GetString(name, culture);
			if (args != null) {
				if (args.Length > 0) {
					// A missing resource gives a null txt here, and String.Format throws on a null
					// format string.
					txt = String.Format(txt, args);
				}
			}
			return txt;
		}

		// ** Static variables **
		// Cache a singleton instance of this class.
		private static SR loader = null;
	}

}
