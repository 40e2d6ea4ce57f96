using System.Windows.Controls;

namespace Presenze
{
    /// <summary>
    /// Pagina stampata delle presenze di un dipendente: una riga per giorno e una colonna per
    /// codice (ListaPresenzeDataMatrix), con i totali in fondo
    /// </summary>
    public partial class UCPresenzeStampa : UserControl
    {
        public UCPresenzeStampa()
        {
            InitializeComponent();
        }
    }
}
