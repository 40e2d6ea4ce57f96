/*
 * Lets the user choose a field of another table as the foreign-key target of the field being
 * edited, and copies that field's type and length into it. The constructor asks the shared model
 * for the candidate tables, selects the first one and loads its fields. Each change of table
 * reloads the field list. A double-click writes the choice into the model's current field and
 * leaves the page, while the exit button leaves through the model without changing anything.
 */
using Libreria;
using GestioneDatabase.VVModel;
using GestioneDatabase.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneDatabase
{
    public partial class UCGestioneDatabaseGestioneCampiFK : UserControl
    {
        GestioneDatabaseVVM model = null;
        public UCGestioneDatabaseGestioneCampiFK()
        {
            InitializeComponent();
        }
        public UCGestioneDatabaseGestioneCampiFK(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.model.GetTabelleFK();
            // The table being edited is removed so a field cannot be linked to bridator own table;
            // First() then throws if no other table remains.
            this.model.ListaTabelleFk.Remove(this.model.TabellaCorrente);
            TabelleDB ogg = this.model.ListaTabelleFk.First();
            cboTabella.ItemsSource = this.model.ListaTabelleFk;
            cboTabella.SelectedItem = ogg;
            VisualizzaCampi();
        }

        /// <summary>
        /// Called from the constructor and from every change of the combo box, so the field list
        /// loaded by the model always follows the selected table.
        /// </summary>
        private void VisualizzaCampi()
        {
            TabelleDB tabella = cboTabella.SelectedItem as TabelleDB;
            this.model.GetCampiFK(tabella);
        }

        private void cboTabella_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            VisualizzaCampi();
        }

        private void lstVCampi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            TabelleDB tab = cboTabella.SelectedItem as TabelleDB;
            Campi campo = lstVCampi.SelectedItem as Campi;
            if (tab == null || campo == null)
            {
                return;
            }
            // The reference is written as field name, a dot, then table name: field "Id" of table
            // "Clienti" gives "Id.Clienti".
            this.model.CampoCorrente.FK = campo.Nome+"."+tab.Nome;
            this.model.CampoCorrente.IdTipiCampi= campo.IdTipiCampi;
            this.model.CampoCorrente.DescrizTipiCampi = campo.DescrizTipiCampi;
            this.model.CampoCorrente.Lunghezza = campo.Lunghezza;
            // A name the user already typed is kept; only an empty name takes the referenced
            // field's name.
            if(string.IsNullOrEmpty(this.model.CampoCorrente.Nome))
            {
                this.model.CampoCorrente.Nome = campo.Nome;
            }
            // Closes this page through the model's page list once the current field has been
            // updated.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageCampi();
        }
    }
}
