/*
 * Hosts a HudDB case-management control inside a scrollable panel and turns its events into
 * messages for the plugin registered under Parent. InitPlugin builds the panel and wires the
 * control's handlers, StartPlugin syncs the EasyOnline visibility and refreshes or opens the start
 * tab, and StopPlugin clears the selection. The HudDB instance and the AllreadyStarted flag carry
 * state between these calls.
 */
using ElbeZa;
using ElbeZa.HUD.DB;
using System.Windows.Forms;

namespace ElbeZa.Plugins
{
    public partial class CloserDatabase : Plugin
    {
        public override int InitPlugin(object data)
        {
            panel_ = new Panel();

            // The control and its four handlers are set up only while db_ is null, so a repeated
            // init does not attach the handlers a second time.
            if (db_ == null)
            {
                db_ = new HudDB();
                db_.Dock = DockStyle.Fill;
                db_.OnDownloadUpdate += new HudDB.OnDownloadUpdateEventHandler(db__OnDownloadUpdate);
                db_.OnAppActivation += new HudDB.OnAppActivationEventHandler(db__OnAppActivation);
                db_.OnSave += new HudDB.OnSaveEventHandler(db__OnSave);
                db_.OnCaseLogDblClick += new HudDB.OnCaseLogDblClickEventHandler(db__OnCaseLogDblClick);
                panel_.AutoScroll = true;
                panel_.Controls.Add(db_);
            }
             

            imageId_ = "imgSettings";

            return 0;
        }

        /// <summary>
        /// The result of stopping through the Registrar is passed back to HudDB through the ref
        /// goAhead flag.
        /// </summary>
        private void db__OnDownloadUpdate(ref bool goAhead)
        {
            goAhead = Registrar.Instance().Stop();
        }

        private void db__OnCaseLogDblClick(int FileType, string FileName)
        {
            Plugin openPlugin = Registrar.Instance().GetPlugin(Parent);
            if (openPlugin != null)
            {
                Item item = null;
                // Only file type 1 (HUD1) and type 2 (Refinance) map to a target plugin; any other
                // type leaves item null and nothing is sent.
                if (FileType == 1)//HUD1
                {
                    item = new Item("ElbeZa.Plugins.HUD1", "");
                }
                else if (FileType == 2)//Refinance
                {
                    item = new Item("ElbeZa.Plugins.Refinance", "");
                }

                if (item != null)
                {
                    // The file name travels to the target plugin in the item's Tag.
                    item.Tag = FileName;
                    openPlugin.SendMessage("open.file", item);
                }
            }
        }

        private void db__OnSave()
        {
            Plugin openPlugin = Registrar.Instance().GetPlugin(Parent);
            if (openPlugin == null)
            {
                return;
            }
            // The IsEOCEnable setting becomes a "show" or "hide" item for EasyOnline, so every
            // save repeats the current visibility.
            if (db_.IsEOCEnable)
            {
                Item item = new Item("ElbeZa.Plugins.EasyOnline", "show");
                openPlugin.SendMessage("data_changed", item);
            }
            else
            {
                Item item = new Item("ElbeZa.Plugins.EasyOnline", "hide");
                openPlugin.SendMessage("data_changed", item);                
            }
        }

        private void db__OnAppActivation()
        {
            Plugin openPlugin = Registrar.Instance().GetPlugin(Parent);
            if (openPlugin != null)
            {
                openPlugin.SendMessage("app.activation", null);
            }
        }
        public override int StartPlugin(object data)
        {
            // Each start pushes the current EasyOnline visibility before anything else runs.
            db__OnSave();
            if (AllreadyStarted)
            {
                // Later starts reload the tree view; the first start skips this.
                db_.InitTreeView(null); 
            }

            Registrar.Instance().Shell.SetTitle("Case Management");

            // Only run this block of code one time 
            if (!AllreadyStarted)
            {
                Plugin openPlugin = Registrar.Instance().GetPlugin(Parent);
                if (openPlugin != null)
                {
                    // ApplicationStartTab from HudDB names the plugin to show on the first start.
                    Item item = new Item(db_.ApplicationStartTab, "");
                    openPlugin.SendMessage("show.plugin", item);
                }

                AllreadyStarted = true;
            }

            return 0;
        }

        public override int StopPlugin(object data)
        {
            // Clearing the selection on stop means no node is still selected when the plugin
            // starts again.
            db_.ClearSelectedNode();
            return 0;
        }

        public override System.Windows.Forms.Control GetWidget()
        {
            panel_.Dock = DockStyle.Fill;
            return panel_;
        }
    }
}
