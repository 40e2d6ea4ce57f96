/*
 * Shows the Nazioni list bound to the NazioniVVM passed in, which becomes the DataContext. The
 * exit button closes the "Nazioni" page through InfoGlobali. The go-to button selects the first
 * entry whose description starts with the typed text. A double-click opens editing of the erario
 * code for permitted users, and the language button, visible only in debug mode, runs the import.
 */
namespace Nazioni
{
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Controls.Primitives;
    using System.Windows.Input;
    using System.Windows.Media.Media3D;
    using System.Windows.Media.TextFormatting;
    using System.Windows.Threading;
    using Controlli;
    using Libreria;
    using Nazioni.VVModel;
    
    
    /// <summary>
    /// UCNazioni
    /// </summary>
    public partial class UCNazioni : System.Windows.Controls.UserControl
    {
        private NazioniVVM model = null;

        public UCNazioni(NazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Outside debug mode, btnLingue keeps the visibility set in XAML.
            if (InfoGlobali.ModalitaDebug)
                btnLingue.Visibility = Visibility.Visible;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Nazioni");
        }

        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            // An empty search text returns early, which also keeps GetNazione from reading a null
            // StringaVaiA.
            if (string.IsNullOrEmpty(model.StringaVaiA))
                return;
            Nazioni.Model.Nazioni nazione = model.GetNazione();
            // When nothing matches, the current selection stays unchanged.
            if (nazione == null)
                return;
            listView1.SelectItem(nazione);
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Editing the tax code is allowed only to the two listed user codes on the BRARIREL
            // database, or to anyone in debug mode.
            if (((InfoGlobali.CodiceUtente == "operatore1" || InfoGlobali.CodiceUtente == "operatore2") && InfoGlobali.DatabaseCorrente == "BRARIREL")
                || InfoGlobali.ModalitaDebug)
            {
                // A double-click with no selected row does nothing.
                if (listView1.SelectedItem != null)
                    model.AggiornaCodiceErario(listView1.SelectedItem as Nazioni.Model.Nazioni);
            }
        }

        private void btnLingue_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaLingue();
        }
    }
}
