/*
 * A centred modal window that hosts the search list. The list constructor puts a
 * UCUniemensModelDialog in contentHost; OK or a row double click sets DialogResult to true, and
 * Cancel sets it to false. Show hands the window to the callback once it closes.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Uniemens.DialogRicerca
{
    public partial class UCUniemensModelDialogHost :Window, IUniemensModalDialogHost
    {
        public UCUniemensModelDialogHost()
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        #region Proprietà
        private Visibility myVar;
        public Visibility MyProperty
        {
            get { return myVar; }
            set { myVar = value; }
        }
        /// <summary>
        /// Explicit implementation: the interface's write-only Title sets the window caption.
        /// </summary>
        string IUniemensModalDialogHost.Title { set => this.Title = value; }
        #endregion

        #region Costruttori
        public UCUniemensModelDialogHost(System.Collections.ObjectModel.ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> lista)
        {
            InitializeComponent();

            WindowStartupLocation = WindowStartupLocation.CenterScreen;


            UCUniemensModelDialog dlg = new UCUniemensModelDialog(lista);
            dlg.DoppioClickList += dlg_DoppioClickList;
            this.HostedContent = dlg;
            
        }
        #endregion
        #region Eventi

        void dlg_DoppioClickList(object sender, EventArgs e)
        {
            // Setting DialogResult closes a window opened with ShowDialog, so a double click
            // accepts the row at once.
            this.DialogResult = true;
        }

        private void OKButton_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }

        private void CancelButton_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
        }

        #endregion

        
        public UserControl HostedContent
        {
            get { return (UserControl)contentHost.Content; }
            set { contentHost.Content = value; }
        }

        public void Show(DialogClosed closedCallback)
        {
            // ShowDialog blocks until the window closes, so the callback runs after the choice and
            // can read DialogResult and HostedContent.
            this.ShowDialog();
            closedCallback(this);
        }

        bool? IUniemensModalDialogHost.DialogResult => this.DialogResult;
    }
}
