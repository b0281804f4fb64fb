// My.Resources of this project: the images the code names (blank placeholders, see 003_GUI/art).
namespace GUI.My.Resources
{
    internal static class Resources
    {
        private static System.Resources.ResourceManager resourceMan;

        internal static System.Resources.ResourceManager ResourceManager =>
            resourceMan ?? (resourceMan = new System.Resources.ResourceManager("GUI.CSharp.Resources", typeof(Resources).Assembly));

        internal static System.Drawing.Bitmap go_next => (System.Drawing.Bitmap)ResourceManager.GetObject("go_next");

        internal static System.Drawing.Bitmap go_previous => (System.Drawing.Bitmap)ResourceManager.GetObject("go_previous");
    }
}
