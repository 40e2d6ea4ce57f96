/*
 * View-model behind the expense-note and assistance-shift screens. Month, year and technician
 * filters, preset in the constructor, are passed to NotaSpeseProvider to load appointments and
 * expense notes and to save or delete the current note. Shifts and holidays go through the
 * web-service client from EndPoints.CreaIstanzaWSInterventi, which each method creates on its own.
 * Records are copied field by field between the service's WSInterventi types and the local
 * TurniAssistenza and Festivita objects. Reloading a list also replaces the current item with an
 * empty one. Splitting a shift needs SdoppiaTurno to snapshot it into TurnoLetto before
 * AggiornaTurno runs, and CaricaTurni clears that snapshot.
 */
using Libreria;
using System;
using System.Windows;
using LibreriaWS;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using NotaSpese.Model;
using System.Linq;
using System.Windows.Controls;
using NotaSpese.DataAccess;

namespace NotaSpese.VVModel
{
    public class NotaSpeseVVM : ZENRELORModel                                   
    {
        NotaSpeseProvider provider;
        private ObservableCollection<Tecnico> listatecnici = null;
        public ObservableCollection<Tecnico> ListaTecnici {
            get { return listatecnici; } set { listatecnici = value; OnPropertyChanged("ListaTecnici"); }}
        /// <summary>
        /// Filled in the constructor with exactly two technicians, RN then SE. The shift rotation
        /// in CreaTurni counts on this size.
        /// </summary>
        public ObservableCollection<Tecnico> ListaTecniciAssistenza { get; set; }  // NUOVO
        /// <summary>
        /// Only read here: passed to InfoPage.VediPage when the shift and holiday pages are opened.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private int mesefiltro;
        public int MeseFiltro { get => mesefiltro; set { mesefiltro = value; OnPropertyChanged("MeseFiltro"); } }
        private int annofiltro;
        public int AnnoFiltro { get => annofiltro; set { annofiltro = value; OnPropertyChanged("AnnoFiltro"); } }
        private ObservableCollection<Memorandum> appuntamenti;
        public ObservableCollection<Memorandum> Appuntamenti { 
            get => appuntamenti; set { appuntamenti = value; OnPropertyChanged("Appuntamenti"); } }
        private Tecnico tecnicofiltro = null;
        public Tecnico TecnicoFiltro { get => tecnicofiltro; set { tecnicofiltro = value; OnPropertyChanged("TecnicoFiltro"); } }
        private Memorandum appuntamentocorrente;
        public Memorandum AppuntamentoCorrente { get => appuntamentocorrente; set { appuntamentocorrente = value; OnPropertyChanged("AppuntamentoCorrente"); } }
        private Memorandumnotaspese notaspesecorrente;
        public Memorandumnotaspese NotaSpeseCorrente { 
            get => notaspesecorrente; set { notaspesecorrente = value; OnPropertyChanged("NotaSpeseCorrente"); } }
        public ObservableCollection<Memorandumnotaspese> ListaNotaSpese { get; set; }
        public Decimal SpeseTotali { get; set; }
        public double CostoKm { get; set; }
        private bool nuovoelemento;
        public bool NuovoElemento { 
            get => nuovoelemento; set { nuovoelemento = value; OnPropertyChanged("NuovoElemento"); } }

        //-----------------------------------------TURNI  ----------------
        private DateTime turnidalladata;
        public DateTime TurniDallaData { get => turnidalladata; set { turnidalladata = value; OnPropertyChanged("TurniDallaData"); } }
        private DateTime turnialladata;
        public DateTime TurniAllaData { get => turnialladata; set { turnialladata = value; OnPropertyChanged("TurniAllaData"); } }

        private ObservableCollection<TurniAssistenza> listaturni;

        public ObservableCollection<TurniAssistenza> ListaTurni { 
            get => listaturni; set { listaturni = value; OnPropertyChanged("ListaTurni"); } }

        private TurniAssistenza turnocorrente;
        public TurniAssistenza TurnoCorrente { get => turnocorrente; set { turnocorrente = value; OnPropertyChanged("TurnoCorrente"); } }
        private Festivita festivitacorrente;
        public Festivita FestivitaCorrente { get => festivitacorrente; set { festivitacorrente = value; OnPropertyChanged("FestivitaCorrente"); } }   
        /// <summary>
        /// A non-zero Id here means split mode for AggiornaTurno. SdoppiaTurno sets it and
        /// CaricaTurni resets it to a new object.
        /// </summary>
        public TurniAssistenza TurnoLetto { get; set; }   // usato per tenere copia del periodo

        //--------------------------------------- FESTIVITA ----------------

        private ObservableCollection<Festivita> listafestivita;
        public ObservableCollection<Festivita> ListaFestivita { get => listafestivita; set { listafestivita = value; OnPropertyChanged("ListaFestivita"); } }


        /// <summary>
        /// Loads all technicians, picks the two assistance technicians and presets the filters.
        /// </summary>
        public NotaSpeseVVM(NotaSpeseProvider provider)
        {
            this.provider = provider;
            ListaTecnici = provider.GetTecnici();
            ListaTecniciAssistenza = new ObservableCollection<Tecnico>();   // NUOVO
            // First throws InvalidOperationException if no technician has that sigla.
            ListaTecniciAssistenza.Add(ListaTecnici.First(x => x.Sigla == "RN"));
            ListaTecniciAssistenza.Add(ListaTecnici.First(x => x.Sigla == "SE"));

            CostoKm = 0.36;
            MeseFiltro = DateTime.Now.Month;  // caratterizza per default con il mese precedente
            AnnoFiltro = DateTime.Now.Year;
            // Example: in January the month goes from 1 to 0, so it wraps to 12 and the year drops
            // by one.
            MeseFiltro--;
            if (MeseFiltro == 0)
            {
                MeseFiltro = 12;
                AnnoFiltro--;
            }
            // Without a non-zero user technician, TecnicoFiltro stays null and is passed as null
            // to the provider loads.
            if (InfoGlobali.TecnicoUtente!=null && InfoGlobali.TecnicoUtente!= 0)
                TecnicoFiltro = provider.GetTecnico((int)InfoGlobali.TecnicoUtente);
        }

        public void FiltraAppunamenti()
        {
            // Replaces the whole collection, so the setter notifies Appuntamenti.
            Appuntamenti = provider.CaricaAppuntamenti(MeseFiltro, AnnoFiltro, TecnicoFiltro);
        }

        public void SelezionNotaSpese()
        {
            NotaSpeseCorrente = provider.GetNotaSpese(AppuntamentoCorrente);
        }

        internal void SalvaNotaSpese()
        {
            provider.Aggiorna( NotaSpeseCorrente);
        }

        internal void Cancella()
        {
            provider.Cancella(this.NotaSpeseCorrente);
        }

        public ObservableCollection<Memorandumnotaspese> CaricaNotaSpese()
        {
          // The result is only returned. ListaNotaSpese and SpeseTotali are not touched here.
          return this.provider.CaricaNotaSpese(this.MeseFiltro, this.AnnoFiltro, this.TecnicoFiltro);
        }

        internal void GestioneTurni()
        {
            // No shifts are loaded here. The page opens with an empty current shift and whatever
            // ListaTurni already holds.
            this.TurnoCorrente = new TurniAssistenza();
            InfoPage.VediPage<UCNotaSpeseTurni>(ListaUC, this);      
        }

        internal void CaricaTurni()
        {
            // Also discards any split snapshot, so a split must be finished before a reload.
            TurnoCorrente = new TurniAssistenza();
            TurnoLetto = new TurniAssistenza();
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            ObservableCollection<LibreriaWS.WSInterventi.TurniAssistenza> turniws= new ObservableCollection<LibreriaWS.WSInterventi.TurniAssistenza>(servizio.GetPeriodi(TurniDallaData, TurniAllaData));

            ListaTurni = new ObservableCollection<TurniAssistenza>();
            foreach (var item in turniws)
            {
                TurniAssistenza turno = new TurniAssistenza();
                turno.Id = item.Id;
                turno.DallaData = item.DallaData;
                turno.AllaData = item.AllaData;
                turno.Idtecnico = item.Idtecnico;
                // qui cerco il tecnico con sigla e descrizione CAUSA ELENCO CAMBIATO
                Tecnico ct = new Tecnico();
                // Technician 5 is resolved from the full list. Any other id must belong to one of
                // the two assistance technicians, or First throws.
                if (item.Idtecnico == 5)
                    ct = ListaTecnici.First(x => x.Id == item.Idtecnico);
                else
                    ct = ListaTecniciAssistenza.First(x => x.Id == item.Idtecnico);
                turno.Sigla= ct.Sigla;
                turno.Nome= ct.Descrizione;
                ListaTurni.Add(turno);
            }
            // Rebuilt as a new sorted collection, so the page gets one final notification for the
            // ordered list.
            ListaTurni = new ObservableCollection<TurniAssistenza>(ListaTurni.OrderBy(x => x.DallaData)); // per ordine
        }

        internal void CreaTurni()
        {
            CaricaTurni();  // per verifica che non esistano periodi in essere
            // Any saved shift in the range blocks creation, and the user gets an error message.
            if (ListaTurni!=null && ListaTurni.Count() != 0)
            {
                 MessageBox.Show("Nel periodo esistono già altri turni : ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            ListaTurni = new ObservableCollection<TurniAssistenza>();
            // Starts the rotation at TecnicoFiltro's place in the two-entry list, or at the first
            // entry when no filter is set.
            int itecnico = 0;  // per sostituzioni
            if (TecnicoFiltro != null)
                itecnico = ListaTecniciAssistenza.IndexOf(TecnicoFiltro);

            // Builds proposed weekly shifts in memory only, with Id 0, until AggiornaTurni sends
            // them. Example: a range from day D to D+10 yields D 19:00 to D+7 19:00 and D+7 19:00
            // to D+14 19:00. The last shift runs past the range end.
            for (DateTime data = TurniDallaData; data < TurniAllaData; data=data.AddDays(7))
            {
                Tecnico tecnico = ListaTecniciAssistenza[itecnico];
                TurniAssistenza turno = new TurniAssistenza();
                turno.Id = 0;
                turno.DallaData = data.AddHours(19);
                turno.AllaData = data.AddDays(7).AddHours(19);
                turno.Idtecnico = tecnico.Id;
                turno.Sigla = tecnico.Sigla;
                turno.Nome = tecnico.Descrizione;
                // Alternates between index 0 and 1, matching the two-entry list.
                itecnico++;
                if (itecnico > 1) itecnico = 0;
                ListaTurni.Add(turno);
            }
        }

        /// <summary>
        /// Sends every row, saved or proposed, in list order. It stops at the first failed save,
        /// and rows sent before that stay saved.
        /// </summary>
        internal void AggiornaTurni()
        {
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            foreach (TurniAssistenza riga in ListaTurni)
            {
                LibreriaWS.WSInterventi.TurniAssistenza turno = new LibreriaWS.WSInterventi.TurniAssistenza();
                turno.Id = riga.Id;
                turno.DallaData = riga.DallaData;
                turno.AllaData = riga.AllaData;
                turno.Idtecnico = riga.Idtecnico;
                var ok = servizio.AggiornaPeriodo(turno);
                if (ok)
                    continue;
               
                MessageBox.Show("Errore salvataggio : " + riga.DallaData.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                break;
            }
            // Runs even after a failure, so proposed rows that were not sent drop out of the list.
            CaricaTurni();
        }

        internal void ModificaTurno(int idturno)
        {
            // TurnoCorrente is the list's own object, so the editor fields set below, and any
            // later edits, change that row in ListaTurni.
            TurnoCorrente = ListaTurni.FirstOrDefault(x => x.Id == idturno);
            if (TurnoCorrente == null)
                return;
            // Splits each bound into a date part and a time-of-day part for the editor.
            TurnoCorrente.DataInizio = TurnoCorrente.DallaData.Date;
            TurnoCorrente.OraInizio = TurnoCorrente.DallaData.TimeOfDay;
            TurnoCorrente.DataFine = TurnoCorrente.AllaData.Date;
            TurnoCorrente.OraFine = TurnoCorrente.AllaData.TimeOfDay;
            // First requires the shift's technician to be one of the two assistance technicians.
            TecnicoFiltro = ListaTecniciAssistenza.First(x => x.Id == TurnoCorrente.Idtecnico);
        }

        internal void AggiornaTurno()
        {
            // Rebuilds the bounds from date plus hours and minutes, dropping seconds. For example,
            // day D with time 19:30:45 becomes D 19:30:00.
            TurnoCorrente.DallaData = new DateTime(TurnoCorrente.DataInizio.Year, TurnoCorrente.DataInizio.Month, TurnoCorrente.DataInizio.Day,
                TurnoCorrente.OraInizio.Hours,TurnoCorrente.OraInizio.Minutes,0);
            TurnoCorrente.AllaData = new DateTime(TurnoCorrente.DataFine.Year, TurnoCorrente.DataFine.Month, TurnoCorrente.DataFine.Day,
                TurnoCorrente.OraFine.Hours, TurnoCorrente.OraFine.Minutes, 0);
            TurnoCorrente.Idtecnico = TecnicoFiltro.Id;

            // In split mode the edited period must lie inside the original. Otherwise nothing is
            // saved and the snapshot is kept.
            if (TurnoLetto.Id != 0) {
                if (TurnoCorrente.DallaData< TurnoLetto.DallaData || TurnoCorrente.AllaData > TurnoLetto.AllaData) {
                    MessageBox.Show("Date non valide", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            LibreriaWS.WSInterventi.TurniAssistenza turno = new LibreriaWS.WSInterventi.TurniAssistenza();
            // In split mode this Id is 0, because SdoppiaTurno cleared it.
            turno.Id = TurnoCorrente.Id;
            turno.DallaData = TurnoCorrente.DallaData;
            turno.AllaData = TurnoCorrente.AllaData;
            turno.Idtecnico = TurnoCorrente.Idtecnico;
            var ok = servizio.AggiornaPeriodo(turno);
            // On failure nothing else is sent and there is no reload, so the edits and the
            // snapshot remain.
            if (!ok)
            {
                MessageBox.Show("Errore salvataggio : ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Qui sono in caso di sdoppiamento
            if (TurnoLetto.Id != 0) {
                // Whatever part of the original lies before the edited start is saved as bridator own
                // new period. For example, original 1st 19:00 to 8th 19:00 and edited 3rd 19:00 to
                // 5th 19:00 give 1st to 3rd and 5th to 8th. These two calls ignore the service
                // result.
                if (TurnoLetto.DallaData != TurnoCorrente.DallaData)
                {
                    LibreriaWS.WSInterventi.TurniAssistenza turnonuovo = new LibreriaWS.WSInterventi.TurniAssistenza();
                    GestioneDB.CopiaProprieta(TurnoLetto, turnonuovo);
                    turnonuovo.Id = 0;
                    turnonuovo.AllaData = TurnoCorrente.DallaData;
                    servizio.AggiornaPeriodo(turnonuovo);
                }
                // The part of the original after the edited end becomes its own period.
                if (TurnoLetto.AllaData != TurnoCorrente.AllaData)
                {
                    LibreriaWS.WSInterventi.TurniAssistenza turnonuovo = new LibreriaWS.WSInterventi.TurniAssistenza();
                    GestioneDB.CopiaProprieta(TurnoLetto, turnonuovo);
                    turnonuovo.Id = 0;
                    turnonuovo.DallaData = TurnoCorrente.AllaData;
                    servizio.AggiornaPeriodo(turnonuovo);
                }
             
                // Deletes the original by Id after the remainders have been sent.
                servizio.CancellaPeriodo(TurnoLetto.Id);  // vecchio
            }
            // The reload also ends split mode, because TurnoLetto is replaced.
            CaricaTurni();
        }

        internal void NuovoTurno()
        {
            TurnoCorrente = new TurniAssistenza();
            // Preselects the current user. First throws if the user is not one of the two
            // assistance technicians.
            TecnicoFiltro = ListaTecniciAssistenza.First(x => x.Id == InfoGlobali.TecnicoUtente);
        }

        internal void CancellaTurno()
        {
            // A shift with Id 0 is unsaved, so there is nothing to delete.
            if ( TurnoCorrente.Id == 0)
               return;

            // The default button is No, so an accidental Enter keeps the shift.
            if (MessageBox.Show("Confermi la cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            servizio.CancellaPeriodo(TurnoCorrente.Id);
            CaricaTurni();
        }

        internal void SdoppiaTurno()
        {
            // Only a saved shift can be split.
            if (TurnoCorrente.Id == 0 )
                return;
            // Devo memorizzare il periodo iniziale da cancellare cd vale anche per l'updare
            TurnoLetto = new TurniAssistenza();
            // Keeps the original bounds and Id for the range check and final delete in
            // AggiornaTurno.
            GestioneDB.CopiaProprieta(TurnoCorrente, TurnoLetto) ;
            // Zeroing the Id makes the next AggiornaTurno send the edited piece without the
            // original's Id. The same change shows in the list row, because it is the same object.
            TurnoCorrente.Id = 0;   
        }

        //--------------------------------------- FESTIVITA ----------------

        internal void GestioneFestivita()
        {
            this.FestivitaCorrente = new Festivita();
            // Unlike GestioneTurni, the holiday list is loaded before the page is shown.
            this.CaricaFestivita();
            InfoPage.VediPage<UCNotaSpeseFestivita>(ListaUC, this);     
        }

        internal void CaricaFestivita()
        {
            // Mirrors CaricaTurni: resets the current item, copies the service records and then
            // sorts them by start date.
            FestivitaCorrente = new Festivita();
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            ObservableCollection<LibreriaWS.WSInterventi.Festivita> festews = new ObservableCollection<LibreriaWS.WSInterventi.Festivita>(servizio.GetFestivita());

            ListaFestivita = new ObservableCollection<Festivita>();
            foreach (var item in festews)
            {
                Festivita festa = new Festivita();
                festa.Id = item.Id;
                festa.DallaData = item.DallaData;
                festa.AllaData = item.AllaData;
                ListaFestivita.Add(festa);
            }
            ListaFestivita = new ObservableCollection<Festivita>(this.ListaFestivita.OrderBy(x => x.DallaData)); // per ordine
        }

        internal void NuovoFestivita()
        {
            FestivitaCorrente = new Festivita();
        }

        internal void ModificaFestivita(int idfesta)
        {
            // Uses the list's own object, so edits change the row directly. The current item stays
            // null when no Id matches.
            this.FestivitaCorrente = this.ListaFestivita.FirstOrDefault(x => x.Id == idfesta);
            if (this.FestivitaCorrente == null)
                return;
        }

        internal void CancellaFestivita()
        {
            // Unsaved holidays, with Id 0, are not deleted. The confirmation below also defaults
            // to No.
            if (FestivitaCorrente.Id == 0)
                return;

            if (MessageBox.Show("Confermi la cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            servizio.CancellaFestivita(FestivitaCorrente.Id);
            CaricaFestivita();
        }

        /// <summary>
        /// On failure the edits stay in FestivitaCorrente. Only a successful save reloads the list.
        /// </summary>
        internal void AggiornaFestivita()
        {
            var servizio = EndPoints.CreaIstanzaWSInterventi();
            LibreriaWS.WSInterventi.Festivita festa = new LibreriaWS.WSInterventi.Festivita();
            festa.Id = FestivitaCorrente.Id;
            festa.DallaData = FestivitaCorrente.DallaData;
            festa.AllaData = FestivitaCorrente.AllaData;
            var ok = servizio.AggiornaFestivita(festa);
            if (!ok)
            {
                MessageBox.Show("Errore salvataggio : ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            CaricaFestivita();
        }

     }

}
