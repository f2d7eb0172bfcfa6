// Example: an add-in implementing ISolidEdgeAddIn, and a Main that plays the host's part.
using System;
using SolidEdgeFramework;

class ExampleAddIn : ISolidEdgeAddIn
{
    public void OnConnection(object Application, SeConnectMode ConnectMode, AddIn AddInInstance)
    {
        Console.WriteLine("OnConnection: application {0}, mode {1}", Application, ConnectMode);
    }

    public void OnConnectToEnvironment(string EnvCatID, object pEnvironmentDispatch, bool bFirstTime)
    {
        Console.WriteLine("OnConnectToEnvironment: environment {0}, first time {1}", EnvCatID, bFirstTime);
    }

    public void OnDisconnection(SeDisconnectMode DisconnectMode)
    {
        Console.WriteLine("OnDisconnection: mode {0}", DisconnectMode);
    }
}

static class Program
{
    static void Main()
    {
        ISolidEdgeAddIn addIn = new ExampleAddIn();
        // Application is a plain string and the add-in object is null; OnConnection only prints
        // its first two arguments, so neither needs to be a real host object.
        addIn.OnConnection("host", SeConnectMode.seConnectByUser, null);
        // ExampleAddIn keeps no state between calls, so each call only prints its own line, in the
        // order the calls are made here.
        addIn.OnConnectToEnvironment("part", null, true);
        addIn.OnDisconnection(SeDisconnectMode.seDisconnectByUser);
    }
}
