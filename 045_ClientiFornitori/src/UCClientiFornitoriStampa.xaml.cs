/*
 * A user control for the clients/suppliers print page, bound to the shared view-model. Its exit
 * and print buttons forward to EsciPageGestioneStampa and StampaClifor, and any printing work is
 * done inside the view-model. The Loaded handler is empty. The parameterless constructor sets no
 * view-model, so the buttons depend on the constructor that takes one.
 */
using ClientiFornitori.VVModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriStampa.xaml
    /// </summary>
    public partial class UCClientiFornitoriStampa : UserControl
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

        public UCClientiFornitoriStampa()
        {
        }

        public UCClientiFornitoriStampa(ClientiFornitoriVVM model)
        {
            InitializeComponent();

            this.model = model;
            // Print options in the XAML bind to the same view-model that StampaClifor later reads.
            this.DataContext = model;
        }

        // -------------------------------------------
        // METODI 
        // -------------------------------------------

        // -------------------------------------------
        // EVENTI
        // -------------------------------------------
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving the print page goes through its own exit method, separate from
            // EsciPageGestione.
            this.model.EsciPageGestioneStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.StampaClifor();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
    }
}
