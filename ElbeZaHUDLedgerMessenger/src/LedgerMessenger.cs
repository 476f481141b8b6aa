/*
 * Hooks a host control's window so that two custom messages, 11000 and 11001, raise a release-lock
 * or acquire-lock event. It also starts ExportToQB.exe from the application's startup folder,
 * waits for it to go idle, and sends it this window's handle. The export tool can then post those
 * messages back here.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

using System.Windows.Forms;

namespace ElbeZa.HUD {
    public delegate void QBRequest();
    public class LedgerMessenger : System.Windows.Forms.NativeWindow {
        [DllImport("user32.dll", EntryPoint = "SendMessage")]
        public static extern System.IntPtr SendMessage(System.IntPtr hwnd,
            uint Msg, System.IntPtr wParam, System.IntPtr lParam);
        private const uint HUD_LOCK_OWNER = 0x1FC4; // 8100, sent with this window's handle so the export tool knows which window to talk to
        private const int QB_RELEASE_LOCK = 11000;
        private const int QB_ACQUIRE_LOCK = 11001;

        private Control host_;

        private QBRequest releaseLockHandlers_;
        public event QBRequest QBRequestReleaseLock {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { releaseLockHandlers_ += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { releaseLockHandlers_ -= value; }
        }
        private QBRequest acquireLockHandlers_;
        public event QBRequest QBRequestAcquireLock {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { acquireLockHandlers_ += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { acquireLockHandlers_ -= value; }
        }

        /// <summary>
        /// Reading Handle creates the control's window if needed; after AssignHandle, that window's
        /// messages pass through WndProc first.
        /// </summary>
        public LedgerMessenger(Control ledgerContainer) {
            host_ = ledgerContainer;
            AssignHandle(host_.Handle);
        }

        protected override void WndProc(ref Message m) {
            switch (m.Msg) {
                case QB_RELEASE_LOCK:
                    // The null check avoids invoking a delegate with no subscribers, which would
                    // throw.
                    if (releaseLockHandlers_ != null) {
                        releaseLockHandlers_();
                    }
                    break;
                case QB_ACQUIRE_LOCK:
                    if (acquireLockHandlers_ != null) {
                        acquireLockHandlers_();
                    }
                    break;
                default:
                    break;
            }

            // Every message, whether handled above or not, still goes on to the control's normal
            // processing.
            base.WndProc(ref m);
        }

        public Process launchExportQB(string cmdLine) {
            string exportPath = Application.StartupPath;
            // Adds a separator so that a folder like C:\App becomes C:\App\ExportToQB.exe rather
            // than C:\AppExportToQB.exe.
            if (!exportPath.EndsWith(@"\")) { exportPath += @"\"; }

            Process export = Process.Start(exportPath + "ExportToQB.exe", cmdLine);
            // Waiting for input idle lets the tool create its main window, so MainWindowHandle is
            // set before the message is sent.
            export.WaitForInputIdle();

            // Send window handle as argument so that ExportToQB.exe knows which window to talk to
            SendMessage(export.MainWindowHandle, HUD_LOCK_OWNER, Handle, IntPtr.Zero);

            return export;
        }
    }
}
