/*
 * Edit form for a notification: building it puts a fresh Notifiche on the shared view model as the
 * item being edited, and its two buttons either save and leave, or leave without saving, through
 * Esci.
 */
using FTPAggiornamenti.VVModel;
using LibreriaWS.WSAttivazioni;
using System.Windows;
using System.Windows.Controls;

namespace FTPAggiornamenti
{
    /// <summary>
    /// Logica di interazione per UCFTPNotifiche.xaml
    /// </summary>
    public partial class UCFTPNotifiche : UserControl
    {
        #region Fields

        private FTPAggiornamentiVVM model = null;

        #endregion Fields

        #region Constructors

        public UCFTPNotifiche()
        {
            InitializeComponent();
        }

        public UCFTPNotifiche(FTPAggiornamentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.NotificaCorrente = new Notifiche();
        }

        #endregion Constructors

        #region Methods

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The save runs first, so Esci is called only after AggiornaNotifica returns.
            model.AggiornaNotifica();
            model.Esci();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // Leaves without calling AggiornaNotifica, so the edits are not saved.
            model.Esci();
        }

        #endregion Methods
    }
}
