/*
 * A second room-choice dialog bound to the shared model; the choice lives in the model, and OK
 * just closes, leaving DialogResult unset so ShowDialog returns false.
 */
using System.Windows;
using System.Windows.Controls;
using GestionePuntiAddebito.VVModel;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per WSalaSceltaSposta.xaml
    /// </summary>
    public partial class WSalaSceltaSposta : Window
    {
        private GestionePuntiAddebitoVVM model;
        public WSalaSceltaSposta(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
