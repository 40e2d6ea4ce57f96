/*
 * Code-behind for the fund editor control, which shares the FondiPensioneVVM passed in as its
 * DataContext. Its buttons ask that model to leave the page, start a new fund or open a profile,
 * while saving and deleting go through the model's commands. The COVIP code gets its description
 * from the WPFRicercaCovip dialog or, when focus leaves the code box, from the model's lookup.
 */
using System;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using Libreria;
using FondiPensione.VVModel;
using Controlli;
using Libreria.GestioneTabelle;

namespace FondiPensione
{
    /// <summary>
    /// Interaction logic for UCFondiPensioneGestione.xaml
    /// </summary>
    public partial class UCFondiPensioneGestione : UserControl
    {
        FondiPensioneVVM model = null;
        public UCFondiPensioneGestione()
        {
        }

        public UCFondiPensioneGestione(FondiPensioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // Resets the form in place without pushing a page: a blank fund, NuovoItem true for
            // the next save, and the COVIP description cleared.
            model.ItemCorrente = new Model.FondiPensione();
            model.NuovoItem = true;
            model.DescrizioneCovip = string.Empty;
            txtDescrizione.Focus();
        }

        private void RicercaCodicecovip_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaCovip frm = new WPFRicercaCovip(model);
            var fondo = frm.ShowDialog();
            // The dialog returns null when it is closed without choosing a row.
            if (fondo != null)
            {
                txtCodicecovip.Text = fondo.Codice;
                txtDescrizioneCovip.Text = fondo.Descrizione;
            }
        }

        private void txtCodicecovip_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            Controlli.TextBox txtBox = (Controlli.TextBox)sender;
            if(string.IsNullOrEmpty(txtBox.Text.ToString()))
            {
                txtDescrizioneCovip.Text = string.Empty;
            }
            else
            {
                // Typed text "12" is parsed to 12 and looked up as "0012"; when no description is
                // found, marking the event handled keeps keyboard focus in the code box.
                txtDescrizioneCovip.Text = model.LeggiDescrizioneCovip(Int16.Parse(txtBox.Text.ToString()));
                if (string.IsNullOrEmpty(txtDescrizioneCovip.Text.ToString()))
                {
                    e.Handled = true;
                }
            }
        }

        private void btnNuovoprofilo_Click(object sender, RoutedEventArgs e)
        {
            // A new fund has Id 0, so profiles can only be added once the fund has an Id.
            if (model.ItemCorrente.Id == 0) return;
            model.AggiungiProfilo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.ModificaProfilo((Model.FondiPensioneProfili)listView1.SelectedItem);
        }
    }
}
