/*
 * Keeps the state shared by the list and management controls: the loaded bodies, the current body
 * and contribution, the edit flags and fixed lookup lists. Each command pairs an action with an
 * enable check that reads the current objects and their IsValid flags, which the model indexers
 * set. Every save or delete goes to the provider, then clears the current object and reloads
 * ListaEnti. After a contribution change, the body with the same Id is picked again from the
 * reloaded list. Page switching passes the ListaUC stack to InfoPage.CambiaPage.
 */
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows.Threading;
using RitenuteAltriEnti.DataAccess;
using RitenuteAltriEnti.Model;
using static System.Collections.Specialized.BitVector32;
using System.Windows.Controls;


namespace RitenuteAltriEnti.VVModel
{
	public class RitenuteAltriEntiVVM : ZENRELORModel
	{
        /// <summary>
        /// The hosting page fills this stack with the list control on top. ModificaContributi and
        /// the management control's button pass it to InfoPage.CambiaPage, and ModificaContributi
        /// reads its top with Peek.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private RitenuteAltriEntiProvider provider;
        private bool modificaente;
		private bool modificacontributo;
		private List<Tabelle> entiDma;
		private List<Tabelle> tipiminimali;
		private List<Tabelle> tipiritenute;
		private List<Tabelle> tipimassimali;
		private ObservableCollection<Ritenuteenti> listaenti;
		/// <summary>
		/// Tracks whether a body is current; the EnteCorrente setter writes it on every assignment.
		/// </summary>
		private bool nuovocontributo;
		private Ritenuteenti entecorrente;
		private Ritenutecontributi contributocorrente;

        #region Commands
        public DelegateCommand NuovoContributoCommand { get; private set; }
		public DelegateCommand AggiornaEnteCommand { get; private set; }
		public DelegateCommand AggiornaContributoCommand { get; private set; }
		public DelegateCommand CancellaEnteCommand { get; private set; }
		public DelegateCommand CancellaContributoCommand { get; private set; }
		public DelegateCommand EsciCommand { get; private set; }
		public DelegateCommand ModificaContributiCommand { get; private set; }

        #endregion


        #region Proprietà

        public bool ModificaEnte
		{
			get { return modificaente; }
			set
			{
				modificaente = value;
				OnPropertyChanged("ModificaEnte");
			}
		}

		public bool ModificaContributo
		{
			get { return modificacontributo; }
			set
			{
				modificacontributo = value;
				OnPropertyChanged("ModificaContributo");
			}
		}

		public List<Tabelle> EntiDma
		{
			get { return entiDma; }
			set
			{
				entiDma = value;
				OnPropertyChanged("EntiDma");
			}
		}

		public List<Tabelle> TipiMinimali
		{
			get { return tipiminimali; }
			set
			{
				tipiminimali = value;
				OnPropertyChanged("TipiMinimali");
			}
		}

		public List<Tabelle> TipiRitenute
		{
			get { return tipiritenute; }
			set
			{
				tipiritenute = value;
				OnPropertyChanged("TipiRitenute");
			}
		}

		public List<Tabelle> TipiMassimali
		{
			get { return tipimassimali; }
			set
			{
				tipimassimali = value;
				OnPropertyChanged("TipiMassimali");
			}
		}

		public ObservableCollection<Ritenuteenti> ListaEnti
		{
			get { return listaenti; }
			set
			{
				listaenti = value;
				OnPropertyChanged("ListaEnti");
			}
		}

		public bool NuovoContributo
		{
			get { return nuovocontributo; }
			set
			{
				nuovocontributo = value;
				OnPropertyChanged("NuovoContributo");
			}
		}

		public Ritenuteenti EnteCorrente
		{
			get { return entecorrente; }
			set
			{
				entecorrente = value;
				OnPropertyChanged("EnteCorrente");
				// Example: selecting a body sets this to true, and ResetEnte assigning null sets
				// it to false.
				NuovoContributo = (value != null);
			}
		}

		public Ritenutecontributi ContributoCorrente
		{
			get { return contributocorrente; }
			set
			{
				contributocorrente = value;
				OnPropertyChanged("ContributoCorrente");
			}
		}

		public ObservableCollection<Tabf24> CodiciF24 { get; set; }

        #endregion


        #region Constructor
        public RitenuteAltriEntiVVM(RitenuteAltriEntiProvider provider)
		{
            this.provider = provider;
           

            //Commands
            NuovoContributoCommand = new DelegateCommand( o => NuovoContributoGestione(), o => true ) ;
            // The second lambda of each command is its enable check; for these five commands it
            // reads the current body or contribution.
            AggiornaEnteCommand = new DelegateCommand( o => AggiornaEnte(), o => AbilitaAggiornaEnteCommand() ) ;
            AggiornaContributoCommand = new DelegateCommand( o => AggiornaContributo(), o => AbilitaAggiornaContributoCommand() ) ;
            CancellaEnteCommand = new DelegateCommand( o => CancellaEnte(), o => AbilitaCancellaEnteCommand() ) ;
            CancellaContributoCommand = new DelegateCommand( o => CancellaContributo(), o => AbilitaCancellaContributoCommand() ) ;
            ModificaContributiCommand = new DelegateCommand( o => ModificaContributi(), o => AbilitaModificaContributoCommand() ) ;
            EsciCommand = new DelegateCommand( o => Esci(), o => true ) ;

            //Tabelle/Combo
            EntiDma = new List<Tabelle>();
            TipiMinimali = new List<Tabelle>();
            TipiRitenute = new List<Tabelle>();
            TipiMassimali = new List<Tabelle>();


            // An entry with no code or description heads this list, TipiMinimali and
            // TipiMassimali. TipiRitenute has no such entry, and TipoRitenuta is one of the fields
            // the body indexer requires.
            EntiDma.Add(new Tabelle());
            EntiDma.Add(new Tabelle() { Codice = "1", Descrizione = "Cassa trattamenti pensionistici dei dipendenti statali" });
            EntiDma.Add(new Tabelle() { Codice = "2", Descrizione = "Cassa pensioni dipendenti enti locali" });
            EntiDma.Add(new Tabelle() { Codice = "3", Descrizione = "Cassa pensioni insegnanti" });
            EntiDma.Add(new Tabelle() { Codice = "4", Descrizione = "Cassa pensioni ufficiali giudiziari" });
            EntiDma.Add(new Tabelle() { Codice = "5", Descrizione = "Cassa pensioni sanitari" });
            EntiDma.Add(new Tabelle() { Codice = "6", Descrizione = "I.N.A.D.E.L." });
            EntiDma.Add(new Tabelle() { Codice = "7", Descrizione = "E.N.P.A.S." });
            EntiDma.Add(new Tabelle() { Codice = "8", Descrizione = "E.N.P.D.E.P." });
            EntiDma.Add(new Tabelle() { Codice = "9", Descrizione = "Cassa unica del credito" });



            TipiMinimali.Add(new Tabelle());
            TipiMinimali.Add(new Tabelle() { Codice = "A", Descrizione = "Anno" });
            TipiMinimali.Add(new Tabelle() { Codice = "M", Descrizione = "Mese" });
            TipiMinimali.Add(new Tabelle() { Codice = "G", Descrizione = "Giorno" });
            TipiMinimali.Add(new Tabelle() { Codice = "O", Descrizione = "Ora" });

            TipiRitenute.Add(new Tabelle() { Codice = "G", Descrizione = "Importo per gg." });
            TipiRitenute.Add(new Tabelle() { Codice = "O", Descrizione = "Importo per ore" });
            TipiRitenute.Add(new Tabelle() { Codice = "I", Descrizione = "Importo fisso" });
            TipiRitenute.Add(new Tabelle() { Codice = "P", Descrizione = "Percentuale" });


            TipiMassimali.Add(new Tabelle());
			TipiMassimali.Add(new Tabelle() { Codice = "A", Descrizione = "Anno" });
			TipiMassimali.Add(new Tabelle() { Codice = "M", Descrizione = "Mese" });
			TipiMassimali.Add(new Tabelle() { Codice = "G", Descrizione = "Giorno" });
			TipiMassimali.Add(new Tabelle() { Codice = "O", Descrizione = "Ore" });

			//Carico Dati iniziali
			ListaEnti = provider.GetEnti();
			CodiciF24 = provider.GetCodiciF24();


		}


		/// <summary>
		/// Throws if no body is selected; the command can still run because bridator check always
		/// returns true.
		/// </summary>
		public void NuovoContributoGestione()
		{
			ModificaContributo = true;
			ContributoCorrente = new Ritenutecontributi();
			ContributoCorrente.IdEnte = EnteCorrente.Id;
		}

		/// <summary>
		/// Closes the page by the name RitenuteAltriEnti through InfoGlobali, without calling the
		/// provider first.
		/// </summary>
		private void Esci()
		{
			//chiudo pagina
			InfoGlobali.ChiudiPagina("RitenuteAltriEnti");
		}

		/// <summary>
		/// Sets nothing up: the provider, the commands and the lookup lists stay null.
		/// </summary>
		public RitenuteAltriEntiVVM()
		{
		}
		#endregion


		#region Metodi
		/// <summary>
		/// Reads IsValid as last set by the body's indexer, so the value is only as current as the
		/// last column the bindings queried.
		/// </summary>
		private bool AbilitaAggiornaEnteCommand()
		{
			if (EnteCorrente == null) return false;
			return EnteCorrente.IsValid;
		}

		/// <summary>
		/// Example: a body started with NuovoEnte keeps Id 0 until something sets it, so this
		/// returns false and contributions cannot be opened for that body.
		/// </summary>
		private bool AbilitaModificaContributoCommand()
		{
			if (EnteCorrente == null) return false;
			return (EnteCorrente.Id != 0);
		}

		private bool AbilitaAggiornaContributoCommand()
		{
			if (ContributoCorrente == null) return false;
			return ContributoCorrente.IsValid;
		}

		/// <summary>
		/// Deleting only needs an object to be current; it does not need to be valid.
		/// </summary>
		private bool AbilitaCancellaEnteCommand()
		{
			return (EnteCorrente != null);
		}

		private bool AbilitaCancellaContributoCommand()
		{
			return (ContributoCorrente != null);
		}


		/// <summary>
		/// Saves first, then resets: ResetEnte clears the selection, ends editing and reloads
		/// ListaEnti from the provider.
		/// </summary>
		public void AggiornaEnte()
		{
			provider.AggiornaEnte(EnteCorrente);
			ResetEnte();
		}

		/// <summary>
		/// ResetContributo reads ContributoCorrente, so the provider call must come first and the
		/// contribution must be non-null. When the call comes through the command, the enable check
		/// ensures this.
		/// </summary>
		public void AggiornaContributo()
		{
			provider.AggiornaContributi(ContributoCorrente);
            ResetContributo();
		}

		public void CancellaEnte()
		{
			provider.CancellaEnte(EnteCorrente);
			ResetEnte();
		}

		public void CancellaContributo()
		{
			provider.CancellaContributo(ContributoCorrente);
            ResetContributo();
        }

		/// <summary>
		/// The as cast gives null if the top of the stack is not a UCRitenuteEntiGestione, and in
		/// that case the model field is left unchanged.
		/// </summary>
		public void ModificaContributi()
		{
            InfoPage.CambiaPage<UCRitenuteEntiGestione>(ListaUC, this);
            UCRitenuteEntiGestione page = ListaUC.Peek() as UCRitenuteEntiGestione;
            if (page!=null) page.model = this;
        }


        #endregion

        #region Utilita
        /// <summary>
        /// Assigning null to EnteCorrente also turns NuovoContributo off through its setter.
        /// </summary>
        private void ResetEnte()
		{
            EnteCorrente = null;
            ModificaEnte = false;
			ListaEnti = provider.GetEnti();
        }

        private void ResetContributo()
		{
            // IdEnte must be read before ContributoCorrente is cleared, because it cannot be read
            // afterwards. Example: saving a row of body 7 keeps 7, reloads the bodies, and makes
            // the reloaded body 7 current again.
            int idente = ContributoCorrente.IdEnte;
            ContributoCorrente = null;
            ModificaContributo = false;
			ListaEnti = provider.GetEnti();
			// The body is looked up again in the reloaded list, so bridator Contributi reflect the
			// save; if it has gone, the result is null and adding contributions is turned off.
			EnteCorrente = ListaEnti.FirstOrDefault(x => x.Id == idente); ;
        }

        #endregion
    }
}
