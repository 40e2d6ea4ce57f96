/*
 * A window that refreshes the model's addizionali from the file named when it was built. Its
 * update button reads that file with LeggiXml, closes the window, and then asks the model for
 * GetAddizionali.
 */
using System.Windows;
using TabelleIrpef.VVModel;

namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for WPFAddizionaliComunali.xaml
    /// </summary>
    public partial class WPFAddizionaliComunali : Window
    {
        TabelleIrpefVVM model;
        string nomefile;
        public WPFAddizionaliComunali(TabelleIrpefVVM model,string nomefile)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.nomefile = nomefile;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
                model.LeggiXml(nomefile,true);
                // GetAddizionali still runs after Close, on the model the caller passed in.
                this.Close();
                model.GetAddizionali();
        }

 
    }
}
