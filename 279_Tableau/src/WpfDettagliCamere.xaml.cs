using System.Collections.ObjectModel;
using System.Windows;
using Tableau.Model;

namespace Tableau
{
	/// <summary>
	/// Logica di interazione per WpfDettagliCamere.xaml
	/// </summary>
	public partial class WpfDettagliCamere : Window
	{
		private ObservableCollection<DettaglioCamera> dati;
		public Controlli.ListView Lista
		{
			get
			{
				return lista;
			}
		}

        public ObservableCollection<DettaglioCamera> Dati
        {
            get
            {
                return dati;
            }

            set
            {
                dati = value;
            }
        }

        /// <summary>
        /// The title shows the status name passed in, for example "Dettaglio camere in " plus tipo.
        /// </summary>
        public WpfDettagliCamere(string tipo, ObservableCollection<DettaglioCamera> dati)
		{
			this.InitializeComponent();
			this.Dati = dati;
			this.Title = "Dettaglio camere in " + tipo;
			// The window is bridator own data context, so the XAML binds to Dati and Lista.
			this.DataContext = this;

		}
	}
}
