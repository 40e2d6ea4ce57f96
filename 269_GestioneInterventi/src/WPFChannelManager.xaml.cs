/*
 * Window showing model data; the DataContext is set before InitializeComponent, so bindings use
 * the model from the start. Its button only closes the window.
 */
using System.Windows;
using Controlli;
using GestioneInterventi.VVModel;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per WPFChannelManager.xaml
    /// </summary>
    /// 
    public partial class WPFChannelManager : Window
    {
        public WPFChannelManager(GestioneInterventiVVM model)
        {
            this.DataContext = model;
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
