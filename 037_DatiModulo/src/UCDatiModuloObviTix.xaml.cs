/*
 * Hotel settings view bound to the shared view model. Loading enables or disables fields by debug
 * mode and module activation. The work date opens by password, and extra terms are added or
 * removed by dialog and selection. Each change to the terms list is followed by AggiornaTermini
 * and then CaricaTerminiAggiuntivi.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using GestioneAnagrafica;
using LibreriaHotel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DatiModulo
{
    /// <summary>
    /// Interaction logic for UCDatiModuloObviTix.xaml
    /// </summary>
    public partial class UCDatiModuloObviTix : UserControl
    {
        private DatiModuloVVM model = null;
        public UCDatiModuloObviTix(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;            
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DatiModulo");
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // In debug mode the work date is editable at once, without the password.
            if (Libreria.InfoGlobali.ModalitaDebug)
                txtDataLavoro.IsEnabled = true;
            // Each add-on service option is disabled unless bridator module is activated.
            if (!Libreria.Varie.controlloattivazionemodulo(53))
                cbBuildingAutomation.IsEnabled = false;
            if (!Libreria.Varie.controlloattivazionemodulo(54))
                cbCentralinoAttivo.IsEnabled = false;
            if (!Libreria.Varie.controlloattivazionemodulo(55))
                cbPayTV.IsEnabled = false;
            // Focus is set last, after the enabled states are fixed.
            cmbBOccupata.Focus();
        }

        private void txtDataLavoro_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // In debug mode the field is already enabled by UserControl_Loaded, so no password is
            // asked.
            if (Libreria.InfoGlobali.ModalitaDebug)
                return;
            WPFInputPassword PasswordWPF = new WPFInputPassword("", "O");
            PasswordWPF.ShowDialog();
            // Cancel or close leaves DialogResult false or null, and the field stays locked.
            if (PasswordWPF.DialogResult != true)
                return;
            txtDataLavoro.IsEnabled = true;
            txtDataLavoro.Focus();
        }

        private void cbPolitiche_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // An entry with Id 0 clears the policy: IdCancellationPolicy becomes null, not 0.
            if (cbPolitiche.SelectedItem != null)
                if((cbPolitiche.SelectedItem as Libreria.GestioneTabelle.Tabelle).Id == 0)
                    model.ObviTixCorrente.IdCancellationPolicy = null;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox input = new Controlli.InputBox("Termine condizione");
            // Only a confirmed dialog adds the term; the list changes before the two model calls.
            if (input.ShowDialog())
            {
                model.TerminiAggiuntivi.Add(input.ValoreStringa);
                model.AggiornaTermini();
                model.CaricaTerminiAggiuntivi();
            }            
        }

        /// <summary>
        /// A click on a term removes it at once; selecting deletes.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView senderControl = sender as Controlli.ListView;
            // When the list is reloaded and the selection is cleared, the handler runs again with
            // no item and returns here.
            if (senderControl.SelectedItem == null)
                return;
            model.TerminiAggiuntivi.Remove(senderControl.SelectedItem as string);
            model.AggiornaTermini();
            model.CaricaTerminiAggiuntivi();
        }

        private void btnPreconto(object sender, RoutedEventArgs e)
        {
            model.IntestazionePreconto();
        }

        private void ButtonPermessi_Click(object sender, RoutedEventArgs e)
        {
            VarieHotel.PermessiCassaAutomatica();
        }
    }
}
