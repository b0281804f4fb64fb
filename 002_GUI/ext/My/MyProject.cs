// The part of My.MyProject that the extension classes name (the C# forms have the full one in GUI.CSharp):
// the VB program's default form instances, late-bound through FormRegistry.
namespace GUI.My
{
    internal static class MyProject
    {
        internal static class Forms
        {
            public static dynamic m_MDI => FormRegistry.Get("m_MDI");
            public static dynamic MDI => FormRegistry.Get("MDI");
            public static dynamic MessageError => FormRegistry.Get("MessageError");
        }
    }
}
