// Where the C# half finds the VB program's default form instances (My.Forms) and shared values by name.
// The program sets Resolve when it starts.
using System;

namespace GUI
{
    public static class FormRegistry
    {
        public static Func<string, object> Resolve { get; set; }

        public static object Get(string name)
        {
            if (Resolve == null) throw new InvalidOperationException("The program has not registered its forms (" + name + ")");
            return Resolve(name);
        }
    }
}
