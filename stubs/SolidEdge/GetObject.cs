// Stand-in for the Visual Basic runtime's GetObject, which fails here for a running instance
// (GetObject(, class)). A standard module in the global namespace: VB finds it before
// Microsoft.VisualBasic. Without a path it returns the running instance of the class, made
// through CreateObject the first time and the same object after; with a path it hands on.
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

[StandardModule]
public static class GetObjectModule
{
    static readonly Dictionary<string, object> running = new Dictionary<string, object>();

    public static object GetObject(string PathName = null, string Class = null)
    {
        if (!string.IsNullOrEmpty(PathName)) return Interaction.GetObject(PathName, Class);
        lock (running)
        {
            if (!running.TryGetValue(Class, out object instance))
                running[Class] = instance = Interaction.CreateObject(Class);
            return instance;
        }
    }
}
