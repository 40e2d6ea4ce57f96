/*
 * Editor window for the incentive rows of the current employment relationship, titled with the
 * incentive code. A row is picked by double-click or created with the new button, and either
 * action enables the entry fields. Saving fills in the relationship id, the year-month and, if
 * unset, the year. It then calls AggiornaIncentivo and disables the fields again. Other buttons
 * delete the selected saved row, print, or compute arrears for this code through the model.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per WPFArretratiTRIE.xaml
    /// </summary>
    public partial class WPFArretratiTRIE : Window {
        public string codiceincentivo { get; set; }
        private RapportiLavoroVVM model;
        public WPFArretratiTRIE(RapportiLavoroVVM model, string codiceincentivo) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            this.codiceincentivo = codiceincentivo;
            Title = "Dati per incentivo occupazione " + codiceincentivo;
            // The entry fields stay disabled until a row is picked or created.
            disabilitatutto();
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            model.RappIncentivo.IdRapportoLavoro = model.RapportoCorrente.Id;
            // Year and month are packed as year*100+month, so April 2023 becomes 202304; the
            // double-click handler unpacks the same form.
            model.RappIncentivo.AnnoMese = (meseanno.Anno * 100) + meseanno.Mese;
            // When Anno is zero, it is derived from the months between the reference date and the
            // chosen month. The result is rounded up to whole years, with a minimum of 1.
            if (model.RappIncentivo.Anno == 0) {
                DateTime datariferimento = model.RapportoCorrente.DataAssunzione;
                // A transformation date later than the hiring date becomes the reference instead.
                if (!(model.RapportoCorrente.DataTrasformazioneTI).IsNullOrZero() && model.RapportoCorrente.DataTrasformazioneTI > datariferimento)
                    datariferimento = (DateTime)model.RapportoCorrente.DataTrasformazioneTI;
                // Example: a reference of March 2021 and a chosen month of May 2022 give 12+2=14
                // months. 14/12 is 1 with a remainder, so Anno becomes 2. Choosing March 2021
                // itself gives 0 months and Anno 1.
                int mesi = (meseanno.Anno - datariferimento.Year) * 12 + (meseanno.Mese - datariferimento.Month);
                model.RappIncentivo.Anno = mesi / 12;
                if (model.RappIncentivo.Anno * 12 != mesi)
                    model.RappIncentivo.Anno += 1;
                if (model.RappIncentivo.Anno == 0)
                    model.RappIncentivo.Anno = 1;
            }
            model.AggiornaIncentivo();
            disabilitatutto();
            model.RappIncentivo = null;  //forzo la selezione di un nuovo elemento
        }

        private void Button_Click_1(object sender, RoutedEventArgs e) {
            Close();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e) {
            model.StampaIncentivo(codiceincentivo);
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            if (!(sender is Controlli.ListView lstarretrati))
                return;
            if (lstarretrati.SelectedItem != null) {
                // The selected row becomes the item being edited; bridator year-month is loaded into
                // the picker before the fields are enabled.
                model.RappIncentivo = lstarretrati.SelectedItem as Rapportilavoroincentivi;
                // For example, 202304 splits into Anno 2023 and Mese 4.
                meseanno.Anno = model.RappIncentivo.AnnoMese / 100;
                meseanno.Mese = model.RappIncentivo.AnnoMese % 100;
                abilitatutti();
            }
        }

        private void Button_Click_3(object sender, RoutedEventArgs e) {
            // A fresh row gets this window's incentive code before the fields are enabled for
            // entry.
            model.RappIncentivo = new Rapportilavoroincentivi();
            model.RappIncentivo.Codice = codiceincentivo;
            abilitatutti();
        }
        
        private void disabilitatutto() {
            txtContributi.IsEnabled = false;
            txtSoglia.IsEnabled = false;
            meseanno.IsEnabled = false;
        }

        private void abilitatutti() {
            txtContributi.IsEnabled = true;
            txtSoglia.IsEnabled = true;
            meseanno.IsEnabled = true;
        }

        private void Button_Click_4(object sender, RoutedEventArgs e) {
            // A row with Id 0 counts as not yet stored, so delete does nothing for it or when no
            // row is selected.
            if (model.RappIncentivo == null || model.RappIncentivo.Id == 0)
                return;
            model.CancellaRappIncentivo();
            model.RappIncentivo = null;
            disabilitatutto();
        }

        private void btnArretrati_Click(object sender, RoutedEventArgs e) {
            model.CalcoloArretratiIncentivo(codiceincentivo);
        }
    }
}
