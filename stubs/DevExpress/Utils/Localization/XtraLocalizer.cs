// Stand-in for DevExpress Utils.Localization: the localizer base whose Active instance gives the captions of a control family.
namespace DevExpress.Utils.Localization
{
    public class XtraLocalizer<T> where T : struct
    {
        static XtraLocalizer<T> active;
        /// <summary>The localizer in use; the program sets its own subclass here.</summary>
        public static XtraLocalizer<T> Active { get { return active ?? (active = new XtraLocalizer<T>()); } set { active = value; } }
        public virtual string Language { get { return "English"; } }
        /// <summary>Caption for an id: the id's name unless a subclass gives another.</summary>
        public virtual string GetLocalizedString(T id) { return id.ToString(); }
    }
}
