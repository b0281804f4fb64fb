// Where the C# half finds the VB program's default form instances (My.Forms) and shared values by name.
// The program sets Resolve when it starts; Create makes a new instance of one of its forms.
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

        /// <summary>A new instance of one of the program's forms (its class GUI.name in the program's assembly).</summary>
        public static dynamic Create(string name)
        {
            return Activator.CreateInstance(Type.GetType("GUI." + name + ", GUI", true));
        }
    }
}
