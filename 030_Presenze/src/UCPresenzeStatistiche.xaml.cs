using System.Windows.Controls;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Stampa delle statistiche di un codice presenza e del riepilogo delle presenze
    /// </summary>
    public partial class UCPresenzeStatistiche : UserControl
    {
        public UCPresenzeStatistiche(PresenzeVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }
    }
}
