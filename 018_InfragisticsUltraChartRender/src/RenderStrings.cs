/*
 * Looks up localized strings in the assembly's embedded resource set and feeds them to designer
 * category and description attributes. SR builds a single ResourceManager lazily on first use,
 * guarded by a lock. Every GetString overload funnels into the culture-and-args version, which
 * formats only when arguments are given. The two attribute classes pass their key strings to SR,
 * and the description attribute stores the looked-up text after the first read.
 */
using System;
using System.Resources;
using System.Reflection;
using System.Globalization;
using System.ComponentModel;

namespace Infragistics.UltraChart.Render
{
  /// <summary>
  /// Exception strings.
  /// </summary>
  internal sealed class SR
  {
    private ResourceManager resources = null;

    private SR()
    {
      String resourceFileName = "Infragistics.UltraChart.Render.Strings";
      resources = new ResourceManager( resourceFileName, GetType().Assembly );
    }

    private static SR GetLoader()
    {
      if ( loader == null )
      {
        lock ( typeof( SR ) )
        {
          // The second check inside the lock keeps two threads that both passed the first check
          // from each creating an instance.
          if ( loader == null )
            loader = new SR();
        }
      }

      return loader;
    }

    public static string GetString( string name )
    {
      return GetString( (CultureInfo)null, name );
    }

    public static string GetString( string name, params object[] args )
    {  
      return GetString( (CultureInfo)null, name, args );
    }

    public static string GetString( CultureInfo culture, string name )
    {
      return GetString( culture, name, (object[])null );
    }

    public static string GetString( CultureInfo culture, string name, params object[] args )
    {
      SR sys = GetLoader();
      if ( sys == null )
        return null;

      String res = sys.resources.GetString( name, culture );
      // A null culture lets ResourceManager use the current UI culture; with no args the raw
      // resource text is returned unformatted, so braces in it need no escaping.
      if ( args != null && args.Length > 0 )
      {
        return string.Format( res, args );       
      }

      return res;
    }

    static SR loader = null;
  }

  [
    AttributeUsage( AttributeTargets.All )
  ]
  internal sealed class LocalizedCategoryAttribute : CategoryAttribute
  {
    public LocalizedCategoryAttribute( String category ) : base( category ) {}

    protected override String GetLocalizedString( String value )
    {
      return SR.GetString( value );
    }
  }

  [
    AttributeUsage( AttributeTargets.All )
  ]
  internal sealed class LocalizedDescriptionAttribute : DescriptionAttribute
  {
    private bool loaded = false;
    public LocalizedDescriptionAttribute( string description ) : base( description ) {}

    public override string Description 
    { 
      get
      {
        if ( !loaded )
        {
          loaded = true;
          // Setting DescriptionValue replaces the key with the looked-up text, so the lookup runs
          // only on the first read.
          DescriptionValue = SR.GetString( base.Description );
        }

        return base.Description;
      } 
    }
  }
}
