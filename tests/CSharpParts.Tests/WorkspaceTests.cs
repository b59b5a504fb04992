/*
 * Writes five typed values to each of two static XML settings stores and configures the store
 * again with the same directory and file. It then checks that every value reads back with its
 * type, and that a key never written returns the given int default. xUnit builds a new instance of
 * the class for each test, so each test gets its own mDir, and Dispose deletes it with everything
 * written inside.
 */
using System;
using System.IO;
using Xunit;

namespace CSharpParts.Tests
{
    /// <summary>
    /// The two XML settings stores: values stored and written, then read back typed after the
    /// store is configured again from its file; a key never stored reads as the Default given.
    /// </summary>
    public class WorkspaceTests : IDisposable
    {
        private readonly string mDir = Path.Combine(Path.GetTempPath(), "ws_" + Guid.NewGuid().ToString("N"));
        /// <summary>
        /// The value has no fraction of a second, so the exact Equal after reading it back does not
        /// depend on sub-second precision surviving the file.
        /// </summary>
        private readonly DateTime mWhen = new DateTime(2021, 3, 5, 8, 4, 9);

        public void Dispose() { if (Directory.Exists(mDir)) Directory.Delete(mDir, true); }

        [Fact]
        public void SimpleWorkspace_StoresAndReadsBackTyped()
        {
            it.dratefen.simpleworkspace.Workspace.Configure(it.dratefen.simpleworkspace.WorkspaceDirectory.Custom, mDir, "Impostazioni", 1);
            it.dratefen.simpleworkspace.Workspace.Store("Porta", "COM3");
            it.dratefen.simpleworkspace.Workspace.Store("Indirizzo", 17);
            it.dratefen.simpleworkspace.Workspace.Store("Scala", 2.5);
            it.dratefen.simpleworkspace.Workspace.Store("Attivo", true);
            it.dratefen.simpleworkspace.Workspace.Store("Ultimo", mWhen, true);

            // The reads below come after this second Configure with the same arguments, which
            // points the store at the directory and file that the Store calls used.
            it.dratefen.simpleworkspace.Workspace.Configure(it.dratefen.simpleworkspace.WorkspaceDirectory.Custom, mDir, "Impostazioni", 1);

            Assert.Equal("COM3", it.dratefen.simpleworkspace.Workspace.Read("Porta"));
            Assert.Equal(17, it.dratefen.simpleworkspace.Workspace.ReadInt("Indirizzo"));
            // Assente is never stored, so the 502 passed in is the value that must come back.
            Assert.Equal(502, it.dratefen.simpleworkspace.Workspace.ReadInt("Assente", 502));
            // 2.5 is exactly representable as a double, so an exact equality check holds after the
            // value is written out and parsed again.
            Assert.Equal(2.5, it.dratefen.simpleworkspace.Workspace.ReadDouble("Scala"));
            Assert.True(it.dratefen.simpleworkspace.Workspace.ReadBool("Attivo"));
            Assert.Equal(mWhen, it.dratefen.simpleworkspace.Workspace.ReadDateTime("Ultimo"));
        }

        [Fact]
        public void WorksapceBase_StoresAndReadsBackTyped()
        {
            // Runs the same names, values and checks as the test above, against the other store,
            // whose type is spelled WorksapceBase.
            PelleTra.WorksapceBase.Configure(PelleTra.WorkspaceDirectory.Custom, mDir, "Impostazioni", 1);
            PelleTra.WorksapceBase.Store("Porta", "COM3");
            PelleTra.WorksapceBase.Store("Indirizzo", 17);
            PelleTra.WorksapceBase.Store("Scala", 2.5);
            PelleTra.WorksapceBase.Store("Attivo", true);
            PelleTra.WorksapceBase.Store("Ultimo", mWhen, true);

            PelleTra.WorksapceBase.Configure(PelleTra.WorkspaceDirectory.Custom, mDir, "Impostazioni", 1);

            Assert.Equal("COM3", PelleTra.WorksapceBase.Read("Porta"));
            Assert.Equal(17, PelleTra.WorksapceBase.ReadInt("Indirizzo"));
            Assert.Equal(502, PelleTra.WorksapceBase.ReadInt("Assente", 502));
            Assert.Equal(2.5, PelleTra.WorksapceBase.ReadDouble("Scala"));
            Assert.True(PelleTra.WorksapceBase.ReadBool("Attivo"));
            Assert.Equal(mWhen, PelleTra.WorksapceBase.ReadDateTime("Ultimo"));
        }
    }
}
