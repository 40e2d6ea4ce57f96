using System.Windows;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Riposi del mese del dipendente corrente (ListaRiposi): la data sostitutiva sposta il riposo,
    /// Elimina lo annulla; la conferma li fa registrare
    /// </summary>
    public partial class WPFGestioneRiposi : Window
    {
        public WPFGestioneRiposi(PresenzeVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
