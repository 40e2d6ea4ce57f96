/*
 * Window that shows the caller's AziendeVVM through data binding, so edits land on that shared
 * model.
 */
using Aziende.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    public partial class WPFDatiDocumento : Window
    {
        AziendeVVM model;
        public WPFDatiDocumento(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Only closes the window; nothing is saved or undone here.
            Close();
        }


    }
}
