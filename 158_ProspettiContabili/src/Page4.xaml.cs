using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Delegates;
using GestioneAnagrafica.Model;
using Libreria;
using ProspettiContabili.Data;
using ProspettiContabili.DataAccess;
using ProspettiContabili.Delegates;
using ProspettiContabili.Model;
using ProspettiContabili.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace ProspettiContabili
	{
	public partial class Page1 : Page
		{
		private ProspettiContabiliVVM? model = null;

		#region Inizializzazioni e impostazioni layout

		public Page1()
			{
			InitializeComponent();

			ProspettiContabiliProvider? prospettiContabiliProvider = new();
			model = new(prospettiContabiliProvider);


			// Both null and 0 mean no company is set, so the user is asked to pick one here
			// instead.
			if (InfoGlobali.IdAziendaCorrente == null ||
				InfoGlobali.IdAziendaCorrente == 0)
				{
				model.RicercaAziende();
				}
			else
				{
				// Significa che l'azienda corrente è impostata nelle info globali
				// e quindi la impostiamo nel modello...
				model.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente!);
				}


			// Eseguo questo controllo così rischiamo di uscire dal programma prima che vengano eseguite 
			// le istruzioni sottostanti altrimenti va in errore.
			if (model.AziendaCorrente == null)
				{
				// Without a company the page closes, and the view is never created or added to the
				// grid.
				InfoGlobali.ChiudiPagina("ProspettiContabili");
				}
			else
				{

				UCProspettiContabiliVisualizza externalUserControlUCVisualizza = new(model);
				model!.ListaUC.Push(externalUserControlUCVisualizza);


				DataContext = model;
				zenrelorGrid1.Children.Add(externalUserControlUCVisualizza);
				}
			}

		#endregion

		}
	}
