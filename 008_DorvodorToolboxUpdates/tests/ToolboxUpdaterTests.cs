/*
 * Tests ToolboxUpdater end to end against a local HTTP update service. Each test gets a free port
 * written into the WCF client endpoint, a fresh served folder in the temp directory and a unique
 * destination under the update root, and Dispose removes them all. The tests check that only
 * missing or older files are downloaded and that a repeat check finds none. They also check that a
 * destination climbing out of the update root is refused, and that the async check completes and
 * rejects an overlapping call.
 */
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using System.ServiceModel.Configuration;
using System.Threading.Tasks;
using Dorvodor.Toolbox.Updates;
using Xunit;

// Each test serves its own folder from the update service stand-in (stubs/UpdateService) on a
// free port, and updates into its own destination under CommonApplicationData.
public class ToolboxUpdaterTests : IDisposable
{
    static readonly string UpdateRoot = Path.Combine(
        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Contoso Fleet Diagnostics");
    static readonly DateTime Released = new DateTime(2026, 3, 1, 12, 0, 0, DateTimeKind.Utc);
    static readonly string[] Names = { "missing.txt", "older.txt", "same.txt" };

    readonly string served = Path.Combine(Path.GetTempPath(), "served" + Guid.NewGuid().ToString("N"));
    readonly string destination = "Tests" + Guid.NewGuid().ToString("N");
    readonly UpdateService service;

    public ToolboxUpdaterTests()
    {
        // Port 0 makes the OS pick a free port. The probe is stopped at once so UpdateService can
        // bind that port.
        TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
        probe.Start();
        int port = ((IPEndPoint)probe.LocalEndpoint).Port;
        probe.Stop();
        // Overwrites the first client endpoint's address in the in-memory configuration, so
        // clients created later in this process call this test's port.
        ClientSection client = (ClientSection)ConfigurationManager.GetSection("system.serviceModel/client");
        client.Endpoints[0].Address = new Uri(string.Format("http://127.0.0.1:{0}/IQService.svc", port));

        Directory.CreateDirectory(served);
        service = new UpdateService(served, port);
        service.Start();
    }

    public void Dispose()
    {
        service.Stop();
        Directory.Delete(served, true);
        if (Directory.Exists(Path.Combine(UpdateRoot, destination)))
            Directory.Delete(Path.Combine(UpdateRoot, destination), true);
        // The update root itself is removed only when nothing else is left in it.
        if (Directory.Exists(UpdateRoot) && !Directory.EnumerateFileSystemEntries(UpdateRoot).Any())
            Directory.Delete(UpdateRoot);
        foreach (string name in Names)
            File.Delete(Path.Combine(Path.GetTempPath(), name));
    }

    // Three served files: one absent locally, one older locally, one the same.
    void ServeThreeFiles()
    {
        // The served subfolder has the same name as the local destination folder, which is where
        // the assertions expect the downloads to land.
        string folder = Directory.CreateDirectory(Path.Combine(served, destination)).FullName;
        string local = Directory.CreateDirectory(Path.Combine(UpdateRoot, destination)).FullName;
        foreach (string name in Names)
        {
            File.WriteAllText(Path.Combine(folder, name), "new " + name);
            // All served files share one UTC release time, so the comparison with local files
            // doesn't depend on the time zone.
            File.SetLastWriteTimeUtc(Path.Combine(folder, name), Released);
        }
        // With older.txt a day behind and same.txt at exactly the release time, only missing.txt
        // and older.txt should be fetched, and same.txt must keep its "same" content.
        File.WriteAllText(Path.Combine(local, "older.txt"), "old");
        File.SetLastWriteTimeUtc(Path.Combine(local, "older.txt"), Released.AddDays(-1));
        File.WriteAllText(Path.Combine(local, "same.txt"), "same");
        File.SetLastWriteTimeUtc(Path.Combine(local, "same.txt"), Released);
    }

    [Fact]
    public void CheckForUpdatesDownloadsMissingAndOlderFilesOnce()
    {
        ServeThreeFiles();
        ToolboxUpdater updater = new ToolboxUpdater();

        var updated = updater.CheckForUpdates();

        // Sorted because only the set of updated names is asserted, not the order the updater
        // returns them in.
        Assert.Equal(new[] { "missing.txt", "older.txt" }, updated.Select(f => f.Filename).OrderBy(n => n));
        Assert.All(updated, f => Assert.Null(f.Error));
        string local = Path.Combine(UpdateRoot, destination);
        Assert.Equal("new missing.txt", File.ReadAllText(Path.Combine(local, "missing.txt")));
        Assert.Equal("new older.txt", File.ReadAllText(Path.Combine(local, "older.txt")));
        Assert.Equal("same", File.ReadAllText(Path.Combine(local, "same.txt")));
        // Every local file is now at least as new as its served copy, so the second check must
        // return an empty list, not null.
        Assert.Empty(updater.CheckForUpdates());
    }

    /// <summary>
    /// POSIX rename, which returns 0 on success and takes the new name literally, backslashes
    /// included.
    /// </summary>
    [DllImport("libc")]
    static extern int rename(string oldPath, string newPath);

    [Fact]
    public void CheckForUpdatesRefusesADestinationOutsideTheUpdateRoot()
    {
        // A served folder whose name (legal here) reads as a Windows path two levels up.
        string outside = "Outside" + Guid.NewGuid().ToString("N");
        string folder = Directory.CreateDirectory(Path.Combine(served, "folder")).FullName;
        File.WriteAllText(Path.Combine(folder, "missing.txt"), "new");
        // On a POSIX file system the backslashes are ordinary characters, so this names a single
        // entry inside served that reads as ..\..\Outside… on Windows.
        string escaping = Path.Combine(served, @"..\..\" + outside);
        Assert.Equal(0, rename(folder, escaping));

        // The updater must throw before writing anything, so no folder may exist at the
        // Windows-style path two levels above the update root.
        Assert.Throws<InvalidOperationException>(() => new ToolboxUpdater().CheckForUpdates());
        Assert.False(Directory.Exists(Path.Combine(UpdateRoot, @"..\..\" + outside)));
        rename(escaping, folder);
    }

    [Fact]
    public async Task CheckForUpdatesAsyncCompletesWithTheUpdatesAndRefusesASecondCall()
    {
        ServeThreeFiles();
        ToolboxUpdater updater = new ToolboxUpdater();
        // Turns the completion event into a task that can be awaited.
        TaskCompletionSource<CheckForUpdatesEventArgs> completed = new TaskCompletionSource<CheckForUpdatesEventArgs>();
        updater.CheckForUpdatesCompleted += (sender, e) => completed.SetResult(e);

        updater.CheckForUpdatesAsync();
        // The first check is still running at this point, so an overlapping call must throw.
        Assert.Throws<InvalidOperationException>(() => updater.CheckForUpdatesAsync());

        // The 30 s delay bounds the wait: if the event never fires, the delay wins and Assert.Same
        // fails instead of the test hanging.
        Assert.Same(completed.Task, await Task.WhenAny(completed.Task, Task.Delay(30000)));
        Assert.Null(completed.Task.Result.Error);
        Assert.Equal(new[] { "missing.txt", "older.txt" }, completed.Task.Result.UpdateFiles.Select(f => f.Filename).OrderBy(n => n));
    }
}
