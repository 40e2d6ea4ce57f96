/*
 * A WPF editor for the PacchettoAddebitoCorrente held by a shared ServiziVVM, which is also the
 * DataContext, so the bindings and the handlers work on the same object. The buttons pass add,
 * update, delete and exit to the view model. A double-click on the list makes the chosen item
 * current and opens it for editing. Picking an entry in cboServizi reloads the reparti list, keeps
 * or resets the package's Reparto, and applies defaults when the service really changes. Every
 * handler dereferences model, so the control must be built with the ServiziVVM constructor.
 */
using Controlli;
using Servizi.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Servizi
{        
    public partial class UCServiziPacchettiDettaglio : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziPacchettiDettaglio()
        {
            InitializeComponent();
        }
        public UCServiziPacchettiDettaglio(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiPacchettoAddebito();
            // Focus goes to the service combo, the first field of the new package.
            cboServizi.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // With no current package there is nothing to update, so the click does nothing.
            if (model.PacchettoAddebitoCorrente == null) return;
            model.AggiornaPacchettoAddebito();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.PacchettoAddebitoCorrente == null) return;
            model.CancellaPacchettoAddebito();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void lstPacchetti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstPacchetti.SelectedItem == null) return;
            // The as cast leaves PacchettoAddebitoCorrente null if the selected item is not a
            // Pacchettiaddebiti.
            model.PacchettoAddebitoCorrente = lstPacchetti.SelectedItem as Servizi.Model.Pacchettiaddebiti;
            model.ModificaPacchettoAddebito();
            cboServizi.Focus();
        }        

        private void cboServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            int idVecchioServizio = 0;
            if (model.PacchettoAddebitoCorrente.Servizio != null) idVecchioServizio = model.PacchettoAddebitoCorrente.Servizio.Id;
            if (cboServizi.SelectedItem == null) return;
            Servizi.Model.Servizi e1 = cboServizi.SelectedItem as Servizi.Model.Servizi;
            model.PacchettoAddebitoCorrente.Servizio = e1;
            // The reparti list is reloaded for the new service before the current Reparto is
            // checked against it.
            model.CaricaRepartiPacchettoAddebito();
            // Reparto is kept only if it is set and IdReparto appears in the reloaded list.
            // Otherwise it moves to the first entry, or to null and 0 when the list is empty. For
            // example, IdReparto 7 with new ids {3, 5} gives Reparto id 3 and IdReparto 3.
            if (model.PacchettoAddebitoCorrente.Reparto == null ||
                model.ListaRepartiPacchetto.FirstOrDefault(x => x.Id == model.PacchettoAddebitoCorrente.IdReparto) == null)
            {
                model.PacchettoAddebitoCorrente.Reparto = null;
                model.PacchettoAddebitoCorrente.IdReparto = 0;
                if (model.ListaRepartiPacchetto.Count() != 0)
                {
                    model.PacchettoAddebitoCorrente.Reparto = model.ListaRepartiPacchetto.First();
                    model.PacchettoAddebitoCorrente.IdReparto = model.PacchettoAddebitoCorrente.Reparto.Id;
                }
            }
            else
            {
                // This repeats the opposite of the first test and points Reparto at the matching
                // instance from the freshly loaded list instead of the older object.
                if (model.PacchettoAddebitoCorrente.Reparto != null &&
                model.ListaRepartiPacchetto.FirstOrDefault(x => x.Id == model.PacchettoAddebitoCorrente.IdReparto) != null)
                {
                    model.PacchettoAddebitoCorrente.Reparto = model.ListaRepartiPacchetto.FirstOrDefault(x => x.Id == model.PacchettoAddebitoCorrente.IdReparto);
                    model.PacchettoAddebitoCorrente.IdReparto = model.PacchettoAddebitoCorrente.Reparto.Id;
                }
            }

            // Defaults apply only when the service id changed: Giorno 0 becomes 1, Periodicita is
            // copied from the service, and Addebito and Quantita reset to "C" and 1. Picking the
            // same service again keeps the edited values.
            if (idVecchioServizio != e1.Id)
            {
                if (model.PacchettoAddebitoCorrente.Giorno == 0) model.PacchettoAddebitoCorrente.Giorno = 1;
                model.PacchettoAddebitoCorrente.Periodicita = e1.htlPeriodicita == null ? (int?)null : (int)(e1.htlPeriodicita);
                // The result is "P" only when the service flag is true and the type is not "F".
                // Every other case, including an existing "F", becomes "C". For example, flag true
                // and "F" gives "C".
                if (e1.htlswAddebitoPersona == true && model.PacchettoAddebitoCorrente.TipoAddebito != "F")
                    model.PacchettoAddebitoCorrente.TipoAddebito = "P"; else
                    model.PacchettoAddebitoCorrente.TipoAddebito = "C";
                model.PacchettoAddebitoCorrente.Addebito = "C";
                model.PacchettoAddebitoCorrente.Quantita = 1;
            }
        }

        /// <summary>
        /// Like cmbReparti_SelectionChanged, this copies the combo's reparto into the package but
        /// leaves IdReparto untouched.
        /// </summary>
        private void ComboRicerca_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (cboReparti.SelectedItem == null) return;
            Servizi.Model.Reparti r = cboReparti.SelectedItem as Servizi.Model.Reparti;
            model.PacchettoAddebitoCorrente.Reparto = r;
        }

        private void cmbReparti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (cboReparti.SelectedItem == null) return;
            Servizi.Model.Reparti r = cboReparti.SelectedItem as Servizi.Model.Reparti;
            model.PacchettoAddebitoCorrente.Reparto = r;
        }
    }
}
