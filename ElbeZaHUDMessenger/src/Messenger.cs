/*
 * Embeds another program's main window inside a WinForms container, or shows in-process Ledger and
 * _1099s controls in the same container, and talks to the external program through custom window
 * messages. Messenger takes over the container's handle, so messages sent to that handle arrive in
 * WndProc. WndProc reads the text of a global atom, closes the external process and adds a Ledger
 * or _1099s control. When that control exits, its current file is passed to hostProcess, which
 * restarts foreFrontApp_ and reparents its window. Outgoing calls send or post messages to
 * process_'s main window, and resizing the container re-fits that window.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.Diagnostics;
using System.Runtime.InteropServices;

namespace ElbeZa.HUD
{
    public class Messenger : NativeWindow
    {
        enum ArgType
        {
            File = 1,
            MortgageType
        }

        #region WndProc Message Codes
        /// <summary>
        /// Codes received in WndProc; those that carry text pass a global atom handle in WParam.
        /// </summary>
        const int OPEN_LEDGER_HUD1A = 7001;
        const int OPEN_1099_HUD1 = 7002;
        const int EXIT_1099 = 7003;
        const int EXIT_APP_REQUEST = 7500;
        const int OPEN_LEDGER_HUD1 = 8001;
        const int OPEN_MORTGAGE = 10001;
        const int OPEN_TITLE = 10002;
        const int OPEN_TARET_REQUEST = 9100;

        /// <summary>
        /// Codes sent or posted to process_'s main window, typed uint to match the SendMessage and
        /// PostMessage signatures.
        /// </summary>
        const uint SAVE_DATA = 7000;
        const uint REFRESH_ACTIVATION = 7100;
        const uint YOUR_PARENT = 8000;
        const uint HUD_LOCK_OWNER = 8100;
        const uint OPEN_FILE_REQUEST = 8500;
        const uint CLOSEAPP = 9000;
        const uint DIRTYFLAG = 9999;
        #endregion

        /// <summary>
        /// Executable that hostProcess starts from startMainApp and whenever a hosted control
        /// exits.
        /// </summary>
        string foreFrontApp_ = "";
        /// <summary>
        /// Each quoted argument must begin with one of these prefixes; hostLedger and host1099
        /// strip the prefix and throw if it is missing.
        /// </summary>
        const string FILE_ARG = "-f ";
        const string MORTGAGE_ARG = "-m ";

        #region Events
        public delegate void newProcess(Process process);
        /// <summary>
        /// Raised at the end of hostProcess with the process that was just started and reparented.
        /// </summary>
        public event newProcess onNewProcess;

        public delegate void openTargetRequest(string targetId);
        public event openTargetRequest onTargetRequest;
        #endregion

        /// <summary>
        /// The only external process tracked; closeCurrentProcess sets it back to null.
        /// </summary>
        Process process_;
        Ledger led_;
        _1099s n1099s_;
        /// <summary>
        /// True only while n1099s_ sits in host_; it gates EXIT_1099 handling and isModuleDirty.
        /// </summary>
        bool _1099sLoaded = false;
        Control host_;

        [DllImport("USER32.DLL")]
        private static extern IntPtr SetParent(IntPtr hWndChild, IntPtr hWndNewParent);
        [DllImport("USER32.DLL")]
        private static extern int GetWindowText(IntPtr hWnd, System.Text.StringBuilder lpString, int nMaxCount);
        [DllImport("USER32.DLL")]
        private static extern bool SetWindowPos(IntPtr hWnd, IntPtr hWndInsertAfter, int x, int y, int cx, int cy, uint uflags);
        [DllImport("Kernel32")]
        private static extern int GlobalGetAtomNameA(IntPtr nAtom, System.Text.StringBuilder bufer, int size);
        [DllImport("Kernel32")]
        private static extern IntPtr GlobalAddAtom(string atomParam);
        [DllImport("user32.dll")]
        public static extern IntPtr SendMessage(IntPtr hwnd, uint Msg, IntPtr wParam, IntPtr lParam);
        [DllImport("user32.dll")]
        public static extern IntPtr PostMessage(IntPtr hwnd, uint Msg, IntPtr wParam, IntPtr lParam);

        /// <summary>
        /// Reading host_.Handle creates the handle if needed, and AssignHandle routes its messages
        /// through WndProc.
        /// </summary>
        public Messenger(Control container, string mainApp)
        {
            host_ = container;
            host_.SizeChanged += new EventHandler(host__SizeChanged);
            foreFrontApp_ = mainApp;
            AssignHandle(host_.Handle);

        }

        void host__SizeChanged(object sender, EventArgs e)
        {
            Refresh();
        }

        public void RefreshActivation()
        {
            if (process_ != null)
            {
                // Sent synchronously, so the call waits until the embedded window has handled it.
                SendMessage(process_.MainWindowHandle, REFRESH_ACTIVATION, IntPtr.Zero, IntPtr.Zero);
            }
        }


        protected override void WndProc(ref Message m)
        {
            switch (m.Msg)
            {
                case OPEN_LEDGER_HUD1A:
                    {
                        // The atom text is read into a 255-character buffer. For text like app "-f
                        // C:\a.dat" "-m 2", args starts at the first quote and Split on '"' gives
                        // "", "-f C:\a.dat", " ", "-m 2", "", so indexes 1 and 3 hold the two
                        // arguments.
                        StringBuilder s = new StringBuilder(255);
                        GlobalGetAtomNameA(m.WParam, s, 255);

                        int ix = s.ToString().IndexOf('"');

                        // Without a quote the message gets only default handling.
                        if (ix == -1) break;

                        string args = s.ToString().Substring(ix);
                        string file = s.ToString().Substring(0, ix);

                        // The external window is closed and awaited before the control is added,
                        // so the two never share the container.
                        closeCurrentProcess();

                        string[] argList = args.Split(new char[] { '"' });
                        hostLedger(argList[1], argList[3]);
                        
                        break;
                    }
                // Same atom format and steps as OPEN_LEDGER_HUD1A.
                case OPEN_LEDGER_HUD1:
                    {
                        StringBuilder s = new StringBuilder(255);
                        GlobalGetAtomNameA(m.WParam, s, 255);

                        int ix = s.ToString().IndexOf('"');

                        if (ix == -1) break;

                        string args = s.ToString().Substring(ix);
                        string file = s.ToString().Substring(0, ix);

                        closeCurrentProcess();

                        string[] argList = args.Split(new char[] { '"' }); 
                        hostLedger(argList[1], argList[3]); 
                        
                        break;
                    }
                // Same atom format; the first quoted field names the file for a _1099s control.
                case OPEN_1099_HUD1:
                    {
                        StringBuilder s = new StringBuilder(255);
                        GlobalGetAtomNameA(m.WParam, s, 255);

                        int ix = s.ToString().IndexOf('"');

                        if (ix == -1) break;

                        string args = s.ToString().Substring(ix);
                        string file = s.ToString().Substring(0, ix);
                        closeCurrentProcess();
                        string[] argList = args.Split(new char[] { '"' }); 
                        host1099(argList[1], argList[3]); 

                        break;
                    }
                case OPEN_MORTGAGE:
                    {
                        // WaitForInputIdle lets the new program create its main window before it
                        // receives the embedded window's handle in WParam.
                        Process procMortgageTran = Process.Start("Mortgage.exe");
                        procMortgageTran.WaitForInputIdle();
                        SendMessage(procMortgageTran.MainWindowHandle, HUD_LOCK_OWNER, process_.MainWindowHandle, IntPtr.Zero);
                       
                        break;
                    }
                case OPEN_TITLE:
                    {
                        Process procTitle = Process.Start("Title.exe");
                        procTitle.WaitForInputIdle();
                        SendMessage(procTitle.MainWindowHandle, HUD_LOCK_OWNER, process_.MainWindowHandle, IntPtr.Zero);
                       
                        break;
                    }
                case EXIT_1099:
                    {
                        // The flag keeps the exit handler from running when no _1099s control is
                        // hosted.
                        if (_1099sLoaded)
                            n1099s__OnExit();
                        break;
                    }
                case EXIT_APP_REQUEST:
                    {
                        Registrar.Instance().Stop();
                        break;
                    }
                case OPEN_TARET_REQUEST:
                    {
                        StringBuilder s = new StringBuilder(255);
                        GlobalGetAtomNameA(m.WParam, s, 255);
                        // The whole atom text is the target id; handlers run during message
                        // handling.
                        string targetId = s.ToString();
                        if (onTargetRequest != null)
                            onTargetRequest(targetId);
                        break;
                    }
            }
            // Every message, handled or not, still gets default processing.
            base.WndProc(ref m);
        }

        /// <summary>
        /// For "-f  C:\x.dat " the result is "C:\x.dat". A missing prefix throws before the try
        /// block, so the exception leaves WndProc. Errors while building the control only show a
        /// message box, and _1099sLoaded stays false.
        /// </summary>
        void host1099(string file, string args)
        {
            if (file.StartsWith(FILE_ARG, StringComparison.CurrentCultureIgnoreCase))
                file = file.Substring(FILE_ARG.Length).Trim();
            else
                throw new Exception ("File name can not be blank.");
            try
            {
                n1099s_ = new _1099s(file);
                n1099s_.OnExit += n1099s__OnExit;
                n1099s_.Dock = DockStyle.Fill;
                host_.Controls.Add(n1099s_);
                _1099sLoaded = true;
            }
            catch(Exception x)
            {
                MessageBox.Show(x.Message);
            }
        }

        void n1099s__OnExit()
        {
            // CurrentFile is read before Dispose, and then it is handed to the restarted main app
            // as its command line.
            string file = n1099s_.CurrentFile;
            _1099sLoaded = false;
            host_.Controls.Remove(n1099s_);
            n1099s_.Dispose();
            hostProcess(foreFrontApp_, file);
        }

        void hostLedger(string file, string mortType)
        {
            if (file.StartsWith(FILE_ARG, StringComparison.CurrentCultureIgnoreCase))
                file = file.Substring(FILE_ARG.Length).Trim();
            else
                throw new Exception("File name can not be blank.");

            // The mortgage text is converted to an int and cast to MortgageType, so "-m 2" gives
            // value 2. Non-numeric text throws inside the try block and is shown in a message box.
            if (mortType.StartsWith(MORTGAGE_ARG, StringComparison.CurrentCultureIgnoreCase))
                mortType = mortType.Substring(MORTGAGE_ARG.Length).Trim();
            else
                throw new Exception("File type can not be blank.");

            try
            {
                led_ = new Ledger(file, (ElbeZa.Ledger.BO.Ledger.MortgageType)Convert.ToInt32(mortType));
                led_.OnExit += led__OnExit;
                led_.Dock = DockStyle.Fill;
                host_.Controls.Add(led_);
            }
            catch (Exception x)
            {
                MessageBox.Show(x.Message);
            }
        }

        void led__OnExit()
        {
            // Same hand-back as the 1099 exit: the current file is read, the control is removed
            // and disposed, and the main app is restarted with that file.
            string file = led_.CurrentFile;
            host_.Controls.Remove(led_);
            led_.Dispose();
            hostProcess(foreFrontApp_, file);
        }

        /// <summary>
        /// Relies on led_ having been set by hostLedger.
        /// </summary>
        void closeLedgerAndOpenMain(string fileName)
        {
            led_.RequestExit (fileName);
        }


        public Process startMainApp()
        {
            // Starts the main app with an empty argument string.
            return hostProcess(foreFrontApp_, "");
        }


        /// <summary>
        /// The atom carries the selection to restore after saving, and the message is posted
        /// without waiting. Returns -1 when a running process was asked to save, and 0 otherwise.
        /// </summary>
        public int saveProcessData(string targetSelectionAfterSave)
        {
            if (process_ != null && !process_.HasExited)
            {
                IntPtr id = GlobalAddAtom(targetSelectionAfterSave);
                PostMessage(process_.MainWindowHandle, SAVE_DATA, id, IntPtr.Zero);
                return -1;
            }
            else
                return 0;
        }

        public void Refresh()
        {
            // Only the first child is checked, and it gets a title refresh only when it is a
            // Ledger.
            if (host_.Controls.Count > 0)
            {
                if (host_.Controls[0] is Ledger)
                {
                    ((Ledger)host_.Controls[0]).refreshTitle();
                }
            }

            if (process_ != null)
                SetWindowPos(process_.MainWindowHandle, IntPtr.Zero, -5, 0, host_.Width + 10, host_.Height, 0);
            
        }

        
        public Process hostProcess(string path, string args)
        {            
            // Replaces process_ without closing any earlier process; callers close it first when
            // needed.
            process_ = Process.Start(path, args);            
            // Wait for the process to startup.
            process_.WaitForInputIdle();
            // EnableRaisingEvents lets the Exited event fire for whoever receives the process
            // through onNewProcess.
            process_.EnableRaisingEvents = true;
            // Set the parent we want from C#
            SetParent(process_.MainWindowHandle, this.Handle);
            SendMessage(process_.MainWindowHandle, YOUR_PARENT, this.Handle, IntPtr.Zero);
            
            SetWindowPos(process_.MainWindowHandle, IntPtr.Zero, -5, 0, host_.Width+10, host_.Height, 0);
            if (onNewProcess != null)
                onNewProcess(process_);

            return process_;
        }

        /// <summary>
        /// CloseMainWindow only asks the window to close. WaitForExit then blocks the calling
        /// thread, with no timeout, until the process ends.
        /// </summary>
        private void closeCurrentProcess() { 
            if (process_ != null)
            {
                process_.CloseMainWindow();
                process_.WaitForExit();
                process_.Dispose();
                process_ = null;
            }                        
        }

        /// <summary>
        /// This is special communication for Ledger HUD only. This will allow to check
        /// for unsaved data and if process none of them, open the specified file..
        /// </summary>
        /// <param name="filePath">File to open.</param>
        public void RequestFileOpen (string filePath)
        {
            // With an external process running, the file path goes to it in an atom. Otherwise the
            // hosted ledger is asked to exit with that file.
            if (process_ != null)
            {
                IntPtr id = GlobalAddAtom(filePath);
                PostMessage(process_.MainWindowHandle, OPEN_FILE_REQUEST, id, IntPtr.Zero);
            }
            else
                closeLedgerAndOpenMain(filePath);
        }

        public bool isModuleDirty ()
        {
            if (process_ != null)
            {
                // Any positive reply counts as dirty. A running process is asked first, so the
                // 1099 control is consulted only when process_ is null.
                IntPtr ret = SendMessage(process_.MainWindowHandle, DIRTYFLAG, IntPtr.Zero, IntPtr.Zero);
                if(ret.ToInt32() > 0)
                    return true;
                else
                    return false;
            }
            if (_1099sLoaded)
                return n1099s_.isDirty ();
            return false;
        }
    }
}
