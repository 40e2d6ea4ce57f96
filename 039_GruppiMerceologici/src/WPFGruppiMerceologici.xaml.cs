/*
 * Dialog over the model's ListaGruppiMerceologiciAccorpabili, centred on screen. OK closes it and
 * keeps each item's Selezionato flag, while Annulla clears every flag first so no group stays
 * selected.
 */
using System.Windows;

using GruppiMerceologici.VVModel;

namespace GruppiMerceologici
{
    /// <summary>
    /// Interaction logic for WPFGruppiMerceologici.xaml
    /// </summary>
    public partial class WPFGruppiMerceologici : Window
    {
        GruppiMerceologiciVVM model;
       
        public WPFGruppiMerceologici(GruppiMerceologiciVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;   
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        
         
        private void OK_Click(object sender, RoutedEventArgs e)
		{   
           
            this.Close();
		}
        
		private void Annulla_Click(object sender, RoutedEventArgs e)
		{    
            // Resets the flags before closing, so any code that reads the list after the dialog
            // sees no selection.
            foreach (Model.GruppiMerceologiciAccorpabili g in model.ListaGruppiMerceologiciAccorpabili)
            {
                g.Selezionato = false;
            }
            this.Close();
		}
    }
}
