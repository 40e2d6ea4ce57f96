/*
 * Edit page for one table of the shared model, used both to create a new table and to change an
 * existing one. Saving and deleting each go through the model and then leave the page, the same
 * way the exit button does.
 */
using Libreria;
using GestioneDatabase.VVModel;
using GestioneDatabase.Model;
using System.Windows;
using System.Windows.Controls;

namespace GestioneDatabase
{
    public partial class UCGestioneDatabaseTabelleDB : UserControl
    {
        GestioneDatabaseVVM model = null;
        public UCGestioneDatabaseTabelleDB()
        {
            InitializeComponent();
        }
        public UCGestioneDatabaseTabelleDB(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext= this.model;
            // Id 0 marks a new table; for an existing one the name and database are locked so bridator
            // identity stays fixed.
            if (this.model.TabellaCorrente.Id != 0)
            {
                txtNome.IsEnabled = false;
                cboDatabase.IsEnabled = false;
            }
        }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaTabelleDB();
            this.model.EsciPageGestioneTabelleDB();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaTabelleDB();
            this.model.EsciPageGestioneTabelleDB();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestioneTabelleDB();
        }
        /// <summary>
        /// Focus goes to the name box for a new table (Id 0); for an existing table the name box is
        /// disabled, so focus moves on to the description.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtNome.Focus();
            if (this.model.TabellaCorrente.Id != 0)
            {
                txtDescrizione.Focus();
            }
        }
    }
}
