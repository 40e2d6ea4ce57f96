/*
 * List control of unions, bound to the shared SindacatiVVM: Nuovo and a double-click hand off to
 * the view-model, which opens the edit control through its navigation stack, while Esci closes the
 * whole page by name.
 */
using Libreria;
using Sindacati.VVModel;

using System.Windows;
using System.Windows.Controls;

using System.Windows.Input;

namespace Sindacati
{
    /// <summary>
    /// Logica di interazione per UCSindacati.xaml
    /// </summary>
    public partial class UCSindacati : UserControl
    {
        private SindacatiVVM model = null;

        public UCSindacati(SindacatiVVM model)
        {
            InitializeComponent();

            this.model = model;            
            
            DataContext = model;           
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sindacati");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on an empty area leaves no selection, and then nothing opens.
            if (listView1.SelectedItem == null)
                return;

            model.Modifica((Model.Sindacati)listView1.SelectedItem);
        }
    }
}
