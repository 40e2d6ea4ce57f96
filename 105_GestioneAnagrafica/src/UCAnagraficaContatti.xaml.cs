using GestioneAnagrafica.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaContatti.xaml
    /// </summary>
    public partial class UCAnagraficaContatti : UserControl
    {
        #region Costrutture

        /// <summary>
        /// Costruttore
        /// </summary>
		public UCAnagraficaContatti()
		{
			this.InitializeComponent();
		}

		#endregion Costruttore

		#region Eventi

		/// <summary>
		/// Evento su onDoubleCklik sulla List View
		/// </summary>
		/// <param name="sender">visual object</param>
		/// <param name="e">Evento mouse</param>
		private void lvReferenti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// A double click on empty space leaves no selection, so nothing opens without a
			// selected reference person.
			if (this.lvReferenti.SelectedItem != null)
			{
				Anagrafica? ana = (Anagrafica?)this.DataContext;
				// cast dell'oggeto datacontex a classe Referenti
				WPFReferenti wReferente = new(ana, (Referenti?)this.lvReferenti.SelectedItem);
				_ = wReferente.ShowDialog();
			}
		}
		/// <summary>
		/// Bottone nuovo referente
		/// </summary>
		/// <param name="sender">visual object</param>
		/// <param name="e">Evento bottone</param>
		private void btnNuovoreferente_Click(object sender, RoutedEventArgs e)
		{
			// Passing null as the reference person makes the window work on a new one for the
			// current registry record.
			Anagrafica ana = (Anagrafica)this.DataContext;
			WPFReferenti wReferente = new(ana, null);
			_ = wReferente.ShowDialog();
		}

		#endregion Eventi

		/// <summary>
		/// Removes the "Scarico" column for every module except Operatori, matching the header
		/// text, so renaming that header in the XAML makes FirstOrDefault return null.
		/// </summary>
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			if(Libreria.InfoGlobali.ModuloUtente != (int)GestioneAnagrafica.Modulo.Operatori)
            {
				GridView gv = (GridView)lvReferenti.View;
				GridViewColumn g1 = gv.Columns.FirstOrDefault(x => x.Header.ToString() == "Scarico");
				gv.Columns.Remove(g1);
			}
        }
    }
}
