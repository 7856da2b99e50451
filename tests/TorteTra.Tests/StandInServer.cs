/*
 * Picks a free port, then starts Server.exe under mono with that port and a database file name, in
 * a new temp folder that TorteTraTests also fills. Start returns only once the port accepts
 * connections.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using NUnit.Framework;

/// <summary>
/// For the whole run: the stand-in server (with its licensing service) on a free port in a fresh
/// folder, and TorteTra's licensing setting pointed at it.
/// </summary>
[SetUpFixture]
public class StandInServer
{
    public static string Folder;
    static Process Server;

    [OneTimeSetUp]
    public void Start()
    {
        Folder = Path.Combine(Path.GetTempPath(), "tortetra-tests-" + Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(Folder);
        // Binding to port 0 lets the OS pick a free port; the listener is stopped at once so the
        // server can bind that port.
        var l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        Server = Process.Start(new ProcessStartInfo("mono", "\"" + Path.Combine(TestContext.CurrentContext.TestDirectory, "Server.exe") + "\" " + port + " stand-in.db") { UseShellExecute = false, RedirectStandardOutput = true, WorkingDirectory = Folder });
        // Reading the output asynchronously drains the redirected pipe, so the server cannot stall
        // on a full pipe.
        Server.BeginOutputReadLine();
        TorteTra.Properties.Settings.Default["LicenseVerification_GlobalManagement_Service1"] = "http://127.0.0.1:" + port + "/globalmanagement/licensing.asmx";
        // Up to 100 tries, 100 ms apart, which is about ten seconds, before giving up.
        for (int i = 0; i < 100; i++)
        {
            try { using (new TcpClient("127.0.0.1", port)) return; }
            catch (SocketException) { Thread.Sleep(100); }
        }
        throw new Exception("the stand-in server did not start");
    }

    [OneTimeTearDown]
    public void Stop() { Server.Kill(); }
}
