// Stand-in for DevExpress UserSkins: registering the extra skins is accepted and changes nothing.
namespace DevExpress.UserSkins
{
    public static class OfficeSkins
    {
        public static void Register() { }
    }
}
