/*
 * A user control bound to the shared ClientiFornitoriVVM view-model for the plant-protection data
 * of the current client or supplier. Loading it stores the control's height in the view-model and
 * focuses the number field. The exit button hands control back to the view-model. The combo's add
 * event asks the view-model to create a registry record and, on a nonzero id, rebinds the subject
 * combo and stores that id on the current item.
 */
using ClientiFornitori.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriFitofarmaci.xaml
    /// </summary>
    public partial class UCClientiFornitoriFitofarmaci : UserControl
    {
        // -------------------------------------------
        // PROPERIES
        // -------------------------------------------

        // -------------------------------------------
        // VARIABILI MEMBRO
        // -------------------------------------------

        // -------------------------------------------
        // COSTRUTTORI
        // -------------------------------------------
        private ClientiFornitoriVVM model = null;

        /// <summary>
        /// Builds neither the XAML content nor a view-model link, so the handlers below work only
        /// after the other constructor has run.
        /// </summary>
        public UCClientiFornitoriFitofarmaci()
        {
        }

        public UCClientiFornitoriFitofarmaci(ClientiFornitoriVVM model)
        {
            InitializeComponent();

            this.model = model;
            // XAML bindings resolve against this same view-model instance, shared with the other
            // clients/suppliers views.
            this.DataContext = this.model;
        }

        // -------------------------------------------
        // METODI 
        // -------------------------------------------

        // -------------------------------------------
        // EVENTI
        // -------------------------------------------
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            
            this.txtNumero.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            // A return of 0 means nothing was added; e.g. 57 rebinds the combo, then sets
            // FitoIdSoggettoAutorizzato to 57.
            Int32 IdAnag = this.model.AggiungiAnagrafica();

            if (IdAnag != 0)
            {
                // The combo is pointed at the view-model's current list before the id is assigned.
                cmbSoggetto.ItemsSource = this.model.ListaAnagrafica;

                this.model.ItemCorrente.FitoIdSoggettoAutorizzato = IdAnag;
            }
        }
    }
}
