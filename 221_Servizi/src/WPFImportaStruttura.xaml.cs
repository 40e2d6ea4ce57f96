/*
 * Dialog for importing a structure, bound directly to the shared ServiziVVM passed in, so choices
 * made in it land on that model. OK closes with DialogResult true; closing any other way leaves
 * ShowDialog returning false.
 */
using Controlli;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{
    /// <summary>
    /// Logica di interazione per WPFImportaStruttura.xaml
    /// </summary>
    /// 
    public partial class WPFImportaStruttura : Window, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        private VVModel.ServiziVVM model;
        public WPFImportaStruttura(VVModel.ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
