/*
 * User control that binds to the RegioniVVM passed in by setting it as its DataContext. Its exit
 * button calls InfoGlobali.ChiudiPagina with the name "Regioni".
 */
using System.Windows;
using System.Windows.Controls;
using Regioni.VVModel;
using Libreria;

namespace Regioni
{
    public partial class UCRegioni : UserControl
    {
        RegioniVVM model=null;
        public  UCRegioni(RegioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Regioni");
        }
    }
}
