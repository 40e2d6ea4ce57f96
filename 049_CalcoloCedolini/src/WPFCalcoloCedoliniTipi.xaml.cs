/*
 * Maintains the view model's Cedolinitipi records: OK saves the current record and Cancella
 * deletes it, each then closing the window. Nuovo starts a new record from a copy of the current
 * one, clearing its Id and description. When the list is still empty, Nuovo also fills the copy's
 * month fields from the current month and the activity's CriterioCassa.
 */
using Model = CalcoloCedolini.Model;
using System;
using System.Windows;
using System.Windows.Controls;
using VVModel = CalcoloCedolini.VVModel;
using Controlli;
using System.Windows.Threading;
using Libreria;
using System.ComponentModel;
using CalcoloCedolini.Model;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for WPFCalcoloCedoliniTipi.xaml
    /// </summary>
    public partial class WPFCalcoloCedoliniTipi : Window, INotifyPropertyChanged
    {
        VVModel.CalcoloCedoliniVVM model;
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public WPFCalcoloCedoliniTipi(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCedolinitipi();
            Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCedolinitipi();
            Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.CedolinitipiCorrente = model.CedolinitipiCorrente.Clone() as Model.Cedolinitipi;
            model.CedolinitipiCorrente.Id = 0;
            model.CedolinitipiCorrente.Descrizione = String.Empty;
            // Month values are stored as month * 100 + year; the next month rolls over, so
            // MeseCorrente 12 gives meseF 1 with annoF one higher, and meffAnnoSucc is 100 plus
            // that year.
            int meseF = model.MeseCorrente + 1;
            int annoF = model.AnnoCorrente;

            if (meseF > 12)
            {
                meseF = 1;
                annoF++;
            }

            int meffAnnoSucc = meseF * 100 + annoF;

            // Only when no records exist yet; otherwise the copy keeps the cloned month fields.
            if (model.ListaCedolinitipi.Count == 0)
            {
                model.CedolinitipiCorrente.Descrizione = InfoGlobali.DescrizioneMese(model.MeseCorrente, model.AnnoCorrente).ToUpper();
                model.CedolinitipiCorrente.MeseCompetenza = model.MeseCorrente * 100 + model.AnnoCorrente;
                model.CedolinitipiCorrente.MeseFiscale = model.MeseCorrente * 100 + model.AnnoCorrente;
                // CriterioCassa C moves both the fiscal and the certification month to the next
                // month, and N moves only the fiscal month. Any other value keeps all three on the
                // current month.
                if (model.AttivitaCorrente.CriterioCassa == "C" || model.AttivitaCorrente.CriterioCassa == "N")
                {
                    model.CedolinitipiCorrente.MeseFiscale = meffAnnoSucc;
                }
                if (model.AttivitaCorrente.CriterioCassa == "C")
                    model.CedolinitipiCorrente.MeseCertificazione = meffAnnoSucc;
                else
                    model.CedolinitipiCorrente.MeseCertificazione = model.CedolinitipiCorrente.MeseCompetenza;
            }
            // Lets the user choose the processing type for the new record, then puts the cursor on
            // its description.
            model.isEnabledTipoElaborazione = true;
            txtDescrizione.Focus();
        }

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

    }
}
