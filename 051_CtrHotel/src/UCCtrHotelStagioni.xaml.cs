/*
 * Edits the seasons of the current reference and the start dates of their periods. A double click
 * on a season makes it current and loads its dates. A double click on a date copies a clone into
 * the editor. When the date box loses focus, the date is checked against the reference range and
 * against every season, added to ListaCtrHotelDate if it is new, and checked again through
 * VerificaPeriodi. The editor is then cleared. Aggiorna saves and closes, while Esci asks first
 * and closes without saving.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Linq;
using CtrHotel.Model;
using System.Data;
using System.Windows.Input;
using Controlli;
using CtrHotel.VVModel;

namespace CtrHotel
{
    /// <summary>
    /// Logica di interazione per UCCtrHotelStagioni.xaml
    /// </summary>
    public partial class UCCtrHotelStagioni : System.Windows.Controls.UserControl
    {
        private CtrHotelVVM model = null;
        public UCCtrHotelStagioni()
        {
            InitializeComponent();
        }

        public UCCtrHotelStagioni(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Focus is asked for here, in the constructor, rather than in a Loaded handler.
            txtStagione.Focus();
        }

        private void lvwStagioni_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Ctrhotelstagioni selectedlvw = lvwStagioni.SelectedItem as Ctrhotelstagioni;
            // The selected season instance itself becomes current, not a clone, and
            // CaricaCtrHotelDate is called only once it is set.
            model.CtrHotelStagioniCorrente = selectedlvw;
            model.CaricaCtrHotelDate();
        }

        private void lvwDate_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Ctrhoteldate selectedlvw = lvwDate.SelectedItem as Ctrhoteldate;
            if (selectedlvw == null) return;
            model.CtrHotelDateCorrente = selectedlvw.Clone() as Ctrhoteldate;
        }

        private void txtData_LostFocus(object sender, RoutedEventArgs e)
        {
            // An empty or zero start date ends the check quietly, so leaving a blank box does
            // nothing.
            if (model.CtrHotelDateCorrente.DataInizio.IsNullOrZero()) return;
            if (model.CtrHotelStagioniCorrente == null)
            {
                MessageBox.Show("Selezionare prima la stagione di appartenenza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // A date outside the reference range can still be kept after confirmation. No is the
            // default, and answering No leaves the editor as it is.
            if (model.CtrHotelDateCorrente.DataInizio < model.CtrHotelRiferimentiCorrente.DataInizio)
            {
                if (MessageBox.Show("Data inizio inferiore alla data d'inizio del riferimento." + Environment.NewLine + "Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            if (model.CtrHotelDateCorrente.DataInizio > model.CtrHotelRiferimentiCorrente.DataFine)
            {
                if (MessageBox.Show("Data inizio successiva alla data di fine del riferimento." + Environment.NewLine + "Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            //controllo esistenza periodo
            foreach (Ctrhotelstagioni stagione in model.ListaCtrHotelStagioni)
            {
                // Records with the same Id are skipped, so a period being re-edited does not clash
                // with itself. Another season with the same start date blocks the date.
                if (stagione.CtrHotelDate.Where(z => z.Id != model.CtrHotelDateCorrente.Id && z.DataInizio == model.CtrHotelDateCorrente.DataInizio).Count() > 0)
                {
                    MessageBox.Show("Attenzione periodo già esistente nella stagione " + Environment.NewLine + stagione.Stagione, InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // When the list is null, nothing is added and VerificaPeriodi is not called, but the
            // editor is still cleared below.
            if (model.ListaCtrHotelDate != null)
            {
                // A new period is added only when bridator start date is not already in the list. A
                // fresh object is built so the list never holds the instance that the text box
                // keeps editing.
                if (model.ListaCtrHotelDate.Where(z => z.DataInizio == model.CtrHotelDateCorrente.DataInizio).Count() == 0)
                {
                    DateTime appdata = model.CtrHotelDateCorrente.DataInizio;
                    model.CtrHotelDateCorrente = new Ctrhoteldate();
                    model.CtrHotelDateCorrente.IdCtrHotelStagioni = model.CtrHotelStagioniCorrente.Id;
                    model.CtrHotelDateCorrente.DataInizio = appdata;
                    model.ListaCtrHotelDate.Add(model.CtrHotelDateCorrente);
                }
                // This runs even when the date was already in the list.
                model.VerificaPeriodi();
            }
            // A fresh empty date is set so that the next entry starts blank.
            model.CtrHotelDateCorrente = new Ctrhoteldate();
            txtData.Focus();
        }

        private void Aggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The seasons are saved before the screen closes. Esci on bridator own, from the Esci
            // button, leaves without saving.
            model.AggiornaStagioni();
            model.Esci();
        }

        private void txtData_GotFocus(object sender, RoutedEventArgs e)
        {
            // This makes sure txtData_LostFocus finds a non-null current date to read.
            if (model.CtrHotelDateCorrente == null)
                model.CtrHotelDateCorrente = new Ctrhoteldate();
        }

        private void txtStagione_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ListaCtrHotelStagioni != null)
            {
                // The check needs more than one match, because the season being edited is counted
                // too when it is already in the list.
                if (model.ListaCtrHotelStagioni.Where(z => z.IdCtrHotelRiferimenti == model.CtrHotelRiferimentiCorrente.Id && z.Stagione == model.CtrHotelStagioniCorrente.Stagione).Count() > 1)
                {
                    MessageBox.Show("Attenzione stagione già esistente per questo riferimento.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            if (MessageBox.Show("Confermi l'uscita senza salvare?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            model.Esci();
        }

        private void Creadate_Click(object sender, RoutedEventArgs e)
        {
            // Dates are created only for a season that has a nonzero Id, and nothing happens
            // otherwise.
            if (model.CtrHotelStagioniCorrente == null || model.CtrHotelStagioniCorrente.Id == 0) return;
            model.CreaDdateStagione();
        }
    }
}
