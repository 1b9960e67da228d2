// Stand-in for Infragistics.Shared: component licensing on .NET's LicenseProvider machinery, property-change notifications, serialization helpers.
using System;
using System.ComponentModel;

namespace Infragistics.Shared
{
    /// <summary>A licence granted to a component; carries the key it was granted with.</summary>
    public class UltraLicense : License
    {
        private readonly string key;
        public UltraLicense(string key) { this.key = key; }
        public override string LicenseKey { get { return key; } }
        public override void Dispose() { }
    }

    /// <summary>Base of the attributes naming the product a component is licensed under.</summary>
    [AttributeUsage(AttributeTargets.Class, Inherited = false)]
    public abstract class UltraLicenseBaseAttribute : Attribute
    {
        private readonly string productName;
        protected UltraLicenseBaseAttribute(string productName) { this.productName = productName; }
        public string ProductName { get { return productName; } }
        /// <summary>The product suites that also license the component.</summary>
        public virtual UltraProductInfoBase[] GetLicensedWithProducts() { return new UltraProductInfoBase[0]; }
    }

    /// <summary>Describes a product (name, key name, number, id, version).</summary>
    public abstract class UltraProductInfoBase
    {
        protected UltraProductInfoBase(string name, string keyName, string productNumber, Guid id, bool isSuite, int majorVersion, int minorVersion)
        { Name = name; KeyName = keyName; ProductNumber = productNumber; Id = id; IsSuite = isSuite; MajorVersion = majorVersion; MinorVersion = minorVersion; }
        public string Name { get; private set; }
        public string KeyName { get; private set; }
        public string ProductNumber { get; private set; }
        public Guid Id { get; private set; }
        public bool IsSuite { get; private set; }
        public int MajorVersion { get; private set; }
        public int MinorVersion { get; private set; }
    }
    public class UltraProductInfo : UltraProductInfoBase
    {
        public UltraProductInfo(string name, string keyName, string productNumber, Guid id, bool isSuite, int majorVersion, int minorVersion)
            : base(name, keyName, productNumber, id, isSuite, majorVersion, minorVersion) { }
    }

    /// <summary>
    /// Grants a licence only at run time, for a key saved in the licence context (the licences
    /// compiled into the application). The program ships none, so Validate throws a LicenseException.
    /// </summary>
    public class UltraLicenseProvider : LicenseProvider
    {
        public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions)
        {
            // Run time only, and only for a key that the licence context holds as saved for the type
            // (a program's compiled licences); a design-time request is refused, as nothing here
            // licenses the components.
            string key = context == null || context.UsageMode != LicenseUsageMode.Runtime ? null : context.GetSavedLicenseKey(type, null);
            if (!string.IsNullOrEmpty(key))
                return new UltraLicense(key);
            if (allowExceptions)
                throw new LicenseException(type, instance, "No valid licence for " + type.FullName + ".");
            return null;
        }
    }

    public interface IUltraLicensedComponent
    {
        UltraLicense License { get; }
    }

    /// <summary>Designer "About" entry; the stand-in shows nothing.</summary>
    public class AboutDialogEditor : System.Drawing.Design.UITypeEditor { }

    /// <summary>Describes a property change on an object and, through Trigger, the change that caused it.</summary>
    public class PropChangeInfo
    {
        public PropChangeInfo(object source, Enum propId, PropChangeInfo trigger) { Source = source; PropId = propId; Trigger = trigger; }
        public object Source { get; private set; }
        public Enum PropId { get; private set; }
        public PropChangeInfo Trigger { get; private set; }
        public PropChangeInfo FindPropId(Enum propId)
        {
            for (PropChangeInfo p = this; p != null; p = p.Trigger)
                if (object.Equals(p.PropId, propId)) return p;
            return null;
        }
        /// <summary>The first change in the chain whose source is of the given type, as that source.</summary>
        public object FindSource(Type type)
        {
            for (PropChangeInfo p = this; p != null; p = p.Trigger)
                if (p.Source != null && type.IsInstanceOfType(p.Source)) return p.Source;
            return null;
        }
        public PropChangeInfo FindTrigger(object source)
        {
            for (PropChangeInfo p = this; p != null; p = p.Trigger)
                if (p.Source == source) return p;
            return null;
        }
    }

    public delegate void SubObjectPropChangeEventHandler(PropChangeInfo propChange);

    public class PropertyChangedEventArgs : EventArgs
    {
        public PropertyChangedEventArgs(PropChangeInfo changeInfo) { ChangeInfo = changeInfo; }
        public PropChangeInfo ChangeInfo { get; private set; }
    }
    public delegate void PropertyChangedEventHandler(object sender, PropertyChangedEventArgs e);

    /// <summary>Base for objects that notify their owner when one of their properties changes.</summary>
    public abstract class SubObjectBase : IDisposable
    {
        public event SubObjectPropChangeEventHandler SubObjectPropChanged;
        public bool Disposed { get; private set; }
        public object Tag { get; set; }
        protected virtual void NotifyPropChange(Enum propId) { NotifyPropChange(propId, null); }
        protected virtual void NotifyPropChange(Enum propId, PropChangeInfo trigger)
        {
            SubObjectPropChangeEventHandler h = SubObjectPropChanged;
            if (h != null) h(new PropChangeInfo(this, propId, trigger));
        }
        protected bool HasListeners { get { return SubObjectPropChanged != null; } }
        public virtual void Dispose() { Disposed = true; OnDispose(); }
        protected virtual void OnDispose() { }
    }
}

namespace Infragistics.Shared.Serialization
{
    public static class Utils
    {
        /// <summary>Converts a value to its text; null (and, when asked, DBNull) gives an empty string.</summary>
        public static string ConvertToString(object value, bool treatDBNullAsNull)
        {
            if (value == null || (treatDBNullAsNull && value is DBNull)) return string.Empty;
            return Convert.ToString(value, System.Globalization.CultureInfo.CurrentCulture);
        }
    }
}

namespace Infragistics.Shared
{
    public delegate void PropChangeEventHandler(PropChangeInfo propChange);
}
