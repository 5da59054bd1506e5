/*
 * Integration tests that start Click.exe under mono in a new temp folder and check its printed
 * messages, exit code and the DTR/RTS changes that the preloaded stub logs to stderr. For each
 * named port, socat links a pseudo-terminal as that name and joins it to a twin ending in
 * ".camera". RunAs builds the folder, waits for the links, runs the program with LANG and
 * LD_PRELOAD set, then kills socat and removes the folder. AssertHighFor reads that stderr log to
 * measure how long both lines stayed high.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading;
using Xunit;

namespace Click.Tests {
    // Runs the built Click.exe under mono as a German user (or under another LANG), in a folder of
    // its own where socat pseudo-terminals linked as COMn stand in for the ports, with
    // stubs/modemlines.so preloaded.
    public class ClickTests {
        static readonly string Root = FindRoot();

        static string FindRoot()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "stubs"))) dir = Path.GetDirectoryName(dir);
            return dir;
        }

        static (string Out, string Err, int Code) Run(string[] ports, params string[] args) => RunAs("de_DE.UTF-8", ports, args);

        static (string Out, string Err, int Code) RunAs(string lang, string[] ports, params string[] args)
        {
            string dir = Path.Combine(Path.GetTempPath(), "click-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            var socats = ports.Select(p => Process.Start(new ProcessStartInfo("socat",
                $"PTY,link={p},raw,echo=0 PTY,link={p}.camera,raw,echo=0") { WorkingDirectory = dir, UseShellExecute = false })).ToList();
            try {
                foreach (string p in ports)
                    for (int i = 0; i < 100 && !File.Exists(Path.Combine(dir, p)); ++i) Thread.Sleep(50);
                var info = new ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Click.exe") + " " + string.Join(" ", args)) {
                    WorkingDirectory = dir, UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true };
                info.EnvironmentVariables["LANG"] = lang;
                info.EnvironmentVariables["LD_PRELOAD"] = Path.Combine(Root, "stubs", "modemlines.so");
                using (var click = Process.Start(info)) {
                    // Stderr is drained asynchronously while stdout is read to its end, so neither
                    // pipe can fill and block the child.
                    var err = click.StandardError.ReadToEndAsync();
                    string output = click.StandardOutput.ReadToEnd();
                    click.WaitForExit();
                    return (output, err.Result, click.ExitCode);
                }
            } finally {
                // Each socat is killed and awaited before the folder is deleted, whether the run
                // succeeded or threw.
                foreach (var s in socats) { s.Kill(); s.WaitForExit(); }
                Directory.Delete(dir, true);
            }
        }

        // Both lines high, then one dropped no sooner than ms later (the stamps are cut to whole ms).
        static void AssertHighFor(string modemLines, int ms)
        {
            // Each match gives a time in seconds and the DTR and RTS bits, joined into strings
            // such as "11" or "00".
            var changes = Regex.Matches(modemLines, @"modemlines (\d+\.\d+) fd \d+ DTR=(\d) RTS=(\d)").Cast<Match>()
                .Select(m => (T: double.Parse(m.Groups[1].Value, System.Globalization.CultureInfo.InvariantCulture), High: m.Groups[2].Value + m.Groups[3].Value)).ToList();
            int up = changes.FindIndex(c => c.High == "11");
            Assert.True(up >= 0, modemLines);
            Assert.Equal("00", changes.Last().High);
            // Example: a rise at 12.300 and the next change at 12.899 give 599 ms, which passes
            // for ms = 600 because the limit is ms − 1.
            Assert.True(Math.Round((changes[up + 1].T - changes[up].T) * 1000) >= ms - 1, modemLines);
        }

        [Fact]
        public void QuestionMarkPrintsUsageAndExitsWithOne()
        {
            var r = Run(new string[0], "?");
            Assert.Contains("Aufruf: click [sec [Port(0=auto) [Pause(4)]]]", r.Out);
            Assert.Equal(1, r.Code);
        }

        [Fact]
        public void ExposureOnNamedPortRaisesDtrAndRtsForTheGivenTime()
        {
            var r = Run(new[] { "COM3" }, "0.6", "3", "0");
            Assert.StartsWith("Aufnahme auf COM3 mit 600 msec ..", r.Out);
            AssertHighFor(r.Err, 600);

            // An exposure of 0 is expected to run as 500 msec.
            r = Run(new[] { "COM3" }, "0", "3", "0");
            Assert.StartsWith("Aufnahme auf COM3 mit 500 msec ..", r.Out);
            AssertHighFor(r.Err, 500);

            // Under LANG=C, "0.6" must still be read as 600 msec.
            Assert.StartsWith("Aufnahme auf COM3 mit 600 msec ..", RunAs("C", new[] { "COM3" }, "0.6", "3", "0").Out);
        }

        [Fact]
        public void AutomaticSearchTakesTheFirstPortThatOpens()
        {
            Assert.StartsWith("Aufnahme auf COM5 mit 100 msec ..", Run(new[] { "COM5" }, "0.1", "0", "0").Out);
            var r = Run(new[] { "COM5" }, "0.1");
            // Backspaces are removed before comparing. With no port or pause given, the output is
            // expected to end with ", Pause ..".
            Assert.Equal("Aufnahme auf COM5 mit 100 msec .., Pause ..", r.Out.Replace("\b\b\b", "").TrimEnd());
            AssertHighFor(r.Err, 100);
        }

        [Fact]
        public void MissingPortsAreReported()
        {
            Assert.Equal("keinen COM-Port gefunden!", Run(new string[0], "0.1", "0", "0").Out.Trim());
            // COM5 exists but port 3 is requested, so the output ends with the port error.
            Assert.EndsWith("Fehler COM-Port", Run(new[] { "COM5" }, "0.1", "3", "0").Out.Trim());
        }
    }
}
