// Stand-in for the CAD host (SolidEdgeFramework namespace): no CAD system, only what the tools use.
using System;

namespace SolidEdgeFramework
{
    public interface AddIn { }

    public interface ISEMouse { }

    public enum SeConnectMode { seConnectAtStartup = 0, seConnectByUser = 1 }

    public enum SeDisconnectMode { seDisconnectAtShutdown = 0, seDisconnectByUser = 1 }

    public enum DocumentTypeConstants { igPartDocument = 1, igDraftDocument = 2 }

    public enum ShortCutMenuContextConstants { }
}
