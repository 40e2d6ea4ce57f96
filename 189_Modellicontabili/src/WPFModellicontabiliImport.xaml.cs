/*
 * Asks the user to choose an import structure through the shared view-model, which is its
 * DataContext. OK closes the window only once StrutturaImport is set. Annulla clears it first, so
 * a null StrutturaImport after closing means the user cancelled.
 */
using Modellicontabili.Model;
using Modellicontabili.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Modellicontabili
{
    /// <summary>
    /// Logica di interazione per WPFModellicontabiliImport.xaml
    /// </summary>
    public partial class WPFModellicontabiliImport : Window
    {
        ModellicontabiliVVM model;
        public WPFModellicontabiliImport(ModellicontabiliVVM model)

        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected structure, OK leaves the window open.
            if (model.StrutturaImport == null) return;
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            model.StrutturaImport = null;
            this.Close();
        }

        
    }
}
