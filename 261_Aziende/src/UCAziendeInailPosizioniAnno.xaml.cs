/*
 * Code-behind for a panel bound to the AziendeVVM passed in. Apart from binding, its only work
 * happens on load: it copies its Height into the model's AltezzaPannello and puts focus in the
 * year box.
 */
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailPosizioniAnno.xaml
    /// </summary>
    public partial class UCAziendeInailPosizioniAnno : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeInailPosizioniAnno()
        {
            InitializeComponent();
        }

        public UCAziendeInailPosizioniAnno(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            this.txtAnno.Focus();
        }

    }
}
