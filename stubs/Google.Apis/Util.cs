// Stand-in for Google.Apis.Util: the string value attached to an enum member (scope URLs).
using System;

namespace Google.Apis.Util
{
    [AttributeUsage(AttributeTargets.Field)]
    public class StringValueAttribute : Attribute
    {
        public StringValueAttribute(string text) { Text = text; }
        public string Text { get; private set; }
    }

    public static class Utilities
    {
        public static string GetStringValue(this Enum value)
        {
            var field = value.GetType().GetField(value.ToString());
            var attrs = field == null ? null : (StringValueAttribute[])field.GetCustomAttributes(typeof(StringValueAttribute), false);
            if (attrs == null || attrs.Length == 0)
                throw new ArgumentException("No string value for " + value);
            return attrs[0].Text;
        }
    }
}
