/*
 * Code-behind for a user control that edits an Anagrafica bound as its DataContext. It exposes
 * four inner controls to the host and checks the fiscal code field on a routed event. It
 * recomputes the postal code from the selected legal municipality and, on lost focus, runs
 * duplicate checks for fiscal code and VAT number together with the current record's Id. The
 * search button swaps the DataContext for a blank or reloaded record, and the history button opens
 * a dialog on the current one.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.Win32;
using System;
using System.CodeDom;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    public partial class UCAnagraficaPGr : UserControl
    {
        /// <summary>
        /// Read-only pass-throughs to XAML-named controls, so code outside this control can reach
        /// them.
        /// </summary>
        public Controlli.TextBox TxtRagionprinevane => txtRagionprinevane;
        public Controlli.ComboBox CmbTipoindirizzo => cmbTipoindirizzo;
        public ComboRicerca CmbComuneLegale => comboRicerca2;
        public ComboRicerca CmbCittadinanza => comboRicerca1;

        public UCAnagraficaPGr()
        {
            InitializeComponent();
            bmpRicercaAnagrafica.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");
            bmpStoricoAnagrafica.Source = Libreria.Varie.CaricaImmagine("ricezionetelefonata.ico");
        }

        /// <summary>
        /// Marks the sender invalid when the text fails Varie.CodiceFiscale.ControlloValidita and
        /// sets e.Handled to stop the routed event there. Empty text leaves the previous SetInvalid
        /// state untouched, and the sender must be a Controlli.TextBox or the cast throws.
        /// </summary>
        private void ControlloCodiceFiscale(object sender, RoutedEventArgs e)
        {
            Controlli.TextBox txtBox = (Controlli.TextBox)sender;
            if (!txtBox.IsNullOrEmpty())
            {
                string cf = txtBox.Text.ToString();
                if (!Varie.CodiceFiscale.ControlloValidita(cf))
                {
                    txtBox.SetInvalid = true;
                    e.Handled = true;
                }
                else
                {
                    txtBox.SetInvalid = false;
                }
            }

        }

        /// <summary>
        /// The postal code changes only when a municipality is selected. The current code and the
        /// municipality code go to Varie.ControlloCap, and bridator result replaces the text.
        /// </summary>
        private void txtComuneLegale_LostFocus(object sender, RoutedEventArgs e)
        {
            if (CmbComuneLegale.SelectedValue != null)
            {
                var codice = CmbComuneLegale.SelectedValue.ToString();
                if (codice != null)
                    txtCap.Text = Varie.ControlloCap(txtCap.Text.ToString(), codice);
            }
        }
        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            Anagrafica anagraficaCorrente = (Anagrafica)base.DataContext;
            WPFRicercaAnagrafica formRicerca = new WPFRicercaAnagrafica();
            // A null result leaves the form as it was. Id 0 starts a blank Anagrafica, and any
            // other Id reloads the full record from GestioneAnagraficaProvider.
            Anagrafica selezione = formRicerca.ShowDialog();
            if (selezione != null)
            {
                if (selezione.Id == 0) base.DataContext = new Anagrafica();
                else base.DataContext = GestioneAnagraficaProvider.GetAnagrafica(selezione.Id);
            }
        }
        /// <summary>
        /// Hidden, not collapsed, so the button keeps bridator space in the layout.
        /// </summary>
        public void DisattivaRicerca()
        {
            btnRicercaAnagrafica.Visibility = Visibility.Hidden;
        }

        private void btnStoricoAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            WPFAnagraficaStorico formStorico = new WPFAnagraficaStorico(base.DataContext as Anagrafica);
            formStorico.ShowDialog();
        }

        private void txtCodicefiscale_LostFocus(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(txtCodicefiscale.Text.ToString())) return;
            // The cast throws if the DataContext is not an Anagrafica, and the result of the
            // duplicate check is not used here.
            Anagrafica anagraficaCorrente = (Anagrafica)base.DataContext;
            Varie.ControlloDuplicatoCodiceFiscale(txtCodicefiscale.Text.ToString(), anagraficaCorrente.Id);
        }

        private void txtPartitaiva_LostFocus(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(txtPartitaiva.Text.ToString())) return;
            Anagrafica anagraficaCorrente = (Anagrafica)base.DataContext;
            Varie.ControlloDuplicatoPartitaIva(txtPartitaiva.Text.ToString(), anagraficaCorrente.Id);
        }
    }
}
