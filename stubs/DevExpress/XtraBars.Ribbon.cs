// Stand-in for DevExpress XtraBars.Ribbon: the namespace the picture viewer imports; nothing in it is called.
namespace DevExpress.XtraBars.Ribbon
{
    internal static class RibbonNamespace { }
}
