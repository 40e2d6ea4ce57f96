/*
 * Holds the filter values, the state choices and the current result list for the request screen,
 * and hands every database access to the provider given to the constructor. FiltraRichieste and
 * CaricaDatiRichieste run the same query with the current filters. Each replaces Richieste as a
 * whole, which raises its change notification so the bound list rebinds. ListaUC is assigned and
 * filled by the hosting page.
 */
using System;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Windows.Controls;
using Libreria;
using RichiestaServiziApp.DataAccess;
using RichiestaServiziApp.Model;

namespace RichiestaServiziApp.VVModel
{
    public class RichiestaServiziAppVVM : ZENRELORModel
	{
		#region Proprietà

		private DateTime? dalladatafiltro = null;
		public DateTime? DallaDataFiltro
		{
			get
			{
				return dalladatafiltro;
			}
			set
			{
				dalladatafiltro = value;
				OnPropertyChanged("DallaDataFiltro");
			}
		}

		private DateTime? alladatafiltro = null;
		public DateTime? AllaDataFiltro
		{
			get
			{
				return alladatafiltro;
			}

			set
			{
				alladatafiltro = value;
				OnPropertyChanged("AllaDataFiltro");
			}
		}

		/// <summary>
		/// Null means no state filter. The "Inevasa" entry is different: bridator Id is null, and the
		/// query compares it against StatoRichiesta.
		/// </summary>
		private Stato statofiltro = null;
		public Stato StatoFiltro
		{
			get
			{
				return statofiltro;
			}

			set
			{
				statofiltro = value;
				OnPropertyChanged("StatoFiltro");
			}
		}

		private ObservableCollection<Stato> listastati;
		public ObservableCollection<Stato> ListaStati
		{
			get
			{
				return listastati;
			}

			set
			{
				listastati = value;
				OnPropertyChanged("ListaStati");
			}
		}

		private ObservableCollection<InfoRichiesta> richieste;


		public ObservableCollection<InfoRichiesta> Richieste
		{
			get
			{
				return richieste;
			}

			set
			{
				richieste = value;
				OnPropertyChanged("Richieste");
			}
		}


		/// <summary>
		/// Replacing the collection, rather than filling it, is what notifies the view. The filters
		/// are read at call time, so edits to the date or state choices show no effect until this
		/// runs.
		/// </summary>
		internal void FiltraRichieste()
		{
			Richieste = provider.GetRichieste(DallaDataFiltro,AllaDataFiltro,StatoFiltro);
		}

		#endregion

		#region Metodi
		RichiestaServiziAppProvider provider = null;

		/// <summary>
		/// The provider is stored without a check and used by every query, so it must not be null.
		/// </summary>
		public RichiestaServiziAppVVM(RichiestaServiziAppProvider provider)
		{
			this.provider = provider;

			// Ids 0, 1 and 2 are the numbers that InfoRichiesta.DescrizioneStato labels and that
			// the double-click handler stores.
			ListaStati = new ObservableCollection<Stato>();
			ListaStati.Add(new Stato() { Id = null,Descrizione = "Inevasa"});
			ListaStati.Add(new Stato() { Id = 0, Descrizione = "Rifiutata" });
			ListaStati.Add(new Stato() { Id = 1, Descrizione = "Accolta" });
			ListaStati.Add(new Stato() { Id = 2, Descrizione = "Cancellata" });
		}
		#endregion

		public Stack<UserControl> ListaUC;

		private ObservableCollection<InfoRichiesta> listarichieste;
		public ObservableCollection<InfoRichiesta> ListaRichieste
		{
			get
			{
				return listarichieste;
			}

			set
			{
				listarichieste = value;
				OnPropertyChanged("ListaRichieste");
			}
		}
		public void CaricaDatiRichieste()
		{ 
			// The list shows Richieste, so the reload after an answer fills that one.
			Richieste = provider.GetRichieste(DallaDataFiltro, AllaDataFiltro, StatoFiltro);
		}

        internal void CambiaStatoRichiesta(InfoRichiesta richiesta)
        {
            // Stato.Value throws InvalidOperationException when Stato is null; the double-click
            // handler sets it to 0 or 1 before calling.
            provider.CambiaStatoRiciesta(richiesta.IdRichiesta,richiesta.Stato.Value);
		}
    }
}
