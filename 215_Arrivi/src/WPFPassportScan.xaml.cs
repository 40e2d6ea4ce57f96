/*
 * Modal window over the model's passport-scan bookings. The caller reads a bool result from the
 * hiding ShowDialog, which is set true by confirming synchronization or by entering a room for an
 * extemporaneous check-in. A checkbox copies its state onto every booking's Selezionata flag.
 */
using Arrivi.Model;
using Arrivi.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per WPFPassportScan.xaml
    /// </summary>
    public partial class WPFPassportScan : Window
    {
        private ArriviVVM model;
        /// <summary>
        /// When true, Button_Click skips the overwrite confirmation.
        /// </summary>
        private bool swurw;
      public WPFPassportScan(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        bool esito = false;

        /// <summary>
        /// Hides Window.ShowDialog only for calls made through this type. It always passes false,
        /// so the overwrite confirmation is asked.
        /// </summary>
        public new bool ShowDialog()
        {
            ShowDialog(false);
            return esito;
        }
        bool ShowDialog(bool swurw)
        {
            this.swurw = swurw;
            base.ShowDialog();
            return esito;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (!swurw)
            {
                MessageBoxResult res = MessageBox.Show("Attenzione, confermando la sincronizzazione verranno sovrascritti eventuali dati scansionati e non ancora importati, confermi l'invio dei dati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);

                if (res == MessageBoxResult.No) return;
            }

            esito = true;
            Close();
        }

        /// <summary>
        /// Clears the result without closing the window.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Only a Controlli.CheckBox sender is handled, and any other sender is ignored. An
            // unset IsChecked counts as false.
            var s = sender as Controlli.CheckBox;

            if (s != null)
            {
                foreach (ElencoPassportScan i in model.PrenotazioniPassportScan)
                {
                    i.Selezionata = s.IsChecked.GetValueOrDefault();
                }
            }
        }

        private void AltraFacileCheckin(object sender, RoutedEventArgs e)
        {
            if (model.swPassportscan) return;

            // Stays null if the input box is cancelled, and that null is still stored on the model
            // with a true result.
            string numero_camera = null;
            Controlli.InputBox scamera= new Controlli.InputBox("Immetti numero camera");
            if (scamera.ShowDialog()) numero_camera = scamera.ValoreStringa;
            
            // Every booking is deselected before the room number is stored, so no scanned booking
            // stays selected.
            foreach (ElencoPassportScan i in model.PrenotazioniPassportScan)
            {
                i.Selezionata = false;
            }
            model.CameraExtemporFacilecheckin = numero_camera;
            esito = true;
            Close();
        }
    }
}
