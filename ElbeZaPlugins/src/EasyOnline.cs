using System;
using System.Windows.Forms;

using ElbeZa;

namespace ElbeZa.Plugins
{
    public class EasyOnline : Plugin
    {
        private WebBrowser browser_;
        private bool navigated_;

        /// <summary>
        /// Method inherited from Plugin; called by the shell when a plugin is selected to be installed
        /// </summary>
        /// <param name="data">Optional data, usually null</param>
        /// <returns>0 on success, -1 on failure - the shell will not install a plugin that reported failure</returns>
        public override int InitPlugin(Object data)
        {
            // The browser is created here, so StartPlugin and GetWidget must not be called before
            // a successful InitPlugin.
            browser_ = new WebBrowser();
            // Fill docking makes the browser take the whole area the shell gives the widget.
            browser_.Dock = DockStyle.Fill;

            imageId_ = "imgEOC";

            return 0;
        }

        /// <summary>
        /// Method inherited from Plugin; called by the shell when a plugin is selected
        /// </summary>
        /// <returns>0 on success, -1 on failure</returns>
        public override int StartPlugin(Object data)
        {
            // The title is set on every selection, since another plugin may have changed it in
            // between.
            Registrar.Instance().Shell.SetTitle("EasyOnlineClosing");
            
            // Navigate only on the first selection so later visits show the page as the user left
            // it instead of reloading the order form and losing entered data.
            if (!navigated_)
            {
                browser_.Navigate("https://www.easyonlineclosing.com/Order.aspx");
                navigated_ = true;
            }

            return 0;
        }

        /// <summary>
        /// Method inherited from plugin; called by the environment when a plugin is de-selected
        /// </summary>
        /// <returns>0 on success, -1 on failure</returns>
        public override int StopPlugin(Object data)
        {
            return 0;
        }

        /// <summary>
        /// Method inherited from Plugin; used by the shell to get a widget of the plugin for display
        /// </summary>
        /// <returns>A widget of the plugin to display in the shell's form</returns>
        public override Control GetWidget()
        {
            return browser_;
        }
    }
}
