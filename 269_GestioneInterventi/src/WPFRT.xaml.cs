/*
 * Window showing model data, with the DataContext set before InitializeComponent so bindings use
 * the model at once; its button just closes it.
 */
using System.Windows;
using Controlli;
using GestioneInterventi.VVModel;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per WPFRT.xaml
    /// </summary>
    /// 
    public partial class WPFRT : Window
    {
        public WPFRT(GestioneInterventiVVM model)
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
