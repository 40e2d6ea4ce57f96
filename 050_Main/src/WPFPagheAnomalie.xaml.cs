using System.Collections.Generic;
using System.Windows;
using Libreria.GestioneTabelle;

namespace Main
{
    /// <summary>
    /// Le aziende con differenze tra le ritenute dei cedolini e la contabilità del mese (MainProvider.PagheAnomalie).
    /// </summary>
    public partial class WPFPagheAnomalie : Window
    {
        public WPFPagheAnomalie(List<Tabelle> anomalie)
        {
            InitializeComponent();
            lvAnomalie.ItemsSource = anomalie;
        }
    }
}
