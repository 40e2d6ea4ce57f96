using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using Libreria.LibreriaGlobale;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Interaction logic for WPfEmail.xaml
    /// </summary>
    public partial class WPfEmail : System.Windows.Window
    {
        DichiarazioniAnnualiVVM model;
        bool esito = false;
        public WPfEmail(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            updatelabel();
        }
        /// <summary>
        /// Hides Window.ShowDialog to return true only when the user confirmed sending.
        /// </summary>
        public bool ShowDialog()
        {
            base.ShowDialog();
            return (esito);
        }

        private void ConfermaInvio(object sender, RoutedEventArgs e)
        {
            esito = true;
            Close();
        }
        private void Esci(object sender, RoutedEventArgs e)
        {
            esito = false;
            Close();
        }

        /// <summary>
        /// The header checkbox sets every employee to bridator own state; an indeterminate state counts
        /// as unchecked.
        /// </summary>
        private void cambiaTutti(object sender, RoutedEventArgs e)
        {
            bool swSel = true;
            if (chkTutti.IsChecked != true)
                swSel = false;
            foreach (DatiEmail email in model.DipendentiEmail)
            {
                email.Selezionato = swSel;
            }
            updatelabel();
        }

        /// <summary>
        /// Bound to mouse-up despite the name; clicking a row toggles bridator selection, and the
        /// counter is refreshed even when no row is selected.
        /// </summary>
        private void ListView1_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            DatiEmail dip = listView1.SelectedItem as DatiEmail;
            if (dip != null)
                dip.Selezionato = !dip.Selezionato;
            updatelabel();
        }

        private void updatelabel()
        {
            totsel.Content = "Totale selezionati " + model.DipendentiEmail.Where(x => x.Selezionato == true).Count().ToString();
        }
    }
}
