/*
 * Imports badge punches from a terminal's fixed-width export file into the attendance store, flags
 * suspicious ones, and maintains the terminal layout settings behind the related WPF pages. The
 * constructor loads the companies and the general presence data and binds the commands. Acquisisci
 * loads the layout, then a BackgroundWorker parses, filters and saves the punches, and its
 * completion handler rebuilds a list of suspect punches from the store. The verification page
 * reloads one employee's punches through its CaricaLista event. Steps share state through
 * notifying properties, so a company (which also loads ListaDipendenti) must be chosen before
 * acquiring.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using AcquisizioneTimbrature.DataAccess;
using AcquisizioneTimbrature.Model;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;

namespace AcquisizioneTimbrature.VVModel {
    public class AcquisizioneTimbratureVVM : ZENRELORModel {
        //Parametri
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Direction codes written to Gptimbrature.Verso; they match the "E" and "U" codes that
        /// NuovaTimbratura puts in ListaVerso.
        /// </summary>
        private string TipoEntrata = "E";
        private string TipoUscita = "U";

        //Variabili
        private AcquisizioneTimbratureProvider provider;
        /// <summary>
        /// Backing fields for the notifying properties at the end of the class.
        /// </summary>
        private int mesecorrente;
        private int annocorrente;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziende> laziende;
        private AcquisizioneTimbrature.Model.AcquisizioneTimbrature acquisizionetimbraturecorrente;
        private ObservableCollection<GpParametriTerminale> listagpparametriterminale;
        private Dgpresenze dgpresenzecorrente;
        private GpParametriTerminale gpparametriterminalecorrente;
        private string rigastato;
        private ObservableCollection<Gptimbrature> listatimbratureerrori;
        private Gptimbrature timbraturaerrorecorrente;
        private AcquisizioneTimbratureVerifica acquisizionetimbratureverificacorrente;
        private ObservableCollection<Dipendenti> listadipendenti;
        private Gptimbrature gptimbraturaverificacorrente;
        private ObservableCollection<Gptimbrature> listagptimbratureverifica;
        private ObservableCollection<Tabelle> listaverso;


        //Metodi Public
        public AcquisizioneTimbratureVVM(AcquisizioneTimbratureProvider provider) {
            //Parametri
            this.provider = provider;

            //Metodi di caricamento del modello
            int mese, anno;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);

            MeseCorrente = mese;
            AnnoCorrente = anno;

            LAziende = this.provider.CaricaAziende();

            AcquisizioneTimbratureCorrente = new AcquisizioneTimbrature.Model.AcquisizioneTimbrature();
            // The default terminal range 1 to 9999 admits any terminal number read from the file,
            // including 0, because DoWork turns 0 into 1.
            AcquisizioneTimbratureCorrente.DalTerminale = 1;
            AcquisizioneTimbratureCorrente.AlTerminale = 9999;

            // Only the date part of today is kept, so a punch dated today at midnight falls inside
            // the default one-day range, which compares dates only.
            AcquisizioneTimbratureCorrente.DallaData = new DateTime( DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day);
            AcquisizioneTimbratureCorrente.AllaData = AcquisizioneTimbratureCorrente.DallaData;

            //Metodi di associazione dei comandi
            AcquisisciCommand = new DelegateCommand(o => Acquisisci(), o => true);
            NuovaTimbraturaCommand = new DelegateCommand(o => NuovaTimbratura(), o => CanNuovaTimbratura());
            VerificaCommand = new DelegateCommand(o => Verifica(), o => true);
            ConfiguraCommand = new DelegateCommand(o => Configura(), o => true);
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            NuovoTimbratureConfiguraCommand = new DelegateCommand(o => NuovoTimbratureConfigura(), o => true);
            AggiornaTimbratureConfiguraCommand = new DelegateCommand(o => AggiornaTimbratureConfigura(), o => CanAggiornaTimbratureConfigura());
            CancellaTimbratureConfiguraCommand = new DelegateCommand(o => CancellaTimbratureConfigura(), o => CanCancellaTimbratureConfigura());

            // Read once here: its Terminale picks the layout in Acquisisci and its OraFineGiornata
            // drives the end-of-day shift in bw_DoWork.
            DGPresenzeCorrente = this.provider.CaricaDGPresenze();
        }

        public void RicercaAziende() {
            //Compongo e lancio la wpf di ricerca
            GestioneAnagrafica.WPFRicercaAzienda ricerca = new GestioneAnagrafica.WPFRicercaAzienda();
            // When the dialog returns null the method stops and the global company is left
            // unchanged.
            GestioneAnagrafica.Model.Aziende azienda = ricerca.ShowDialog();

            //Ricerco l'azienda se trovato
            if (azienda is null) return;
            InfoGlobali.IdAziendaCorrente = (short?)azienda.Id;
            InfoGlobali.AziendaCorrente = azienda.RagionprineVane;
        }

        public void CaricaAzienda(short idAzienda) {
            // FirstOrDefault leaves AziendaCorrente null for an unknown Id, and the setter still
            // runs, reloading ListaDipendenti for that company.
            this.AziendaCorrente = this.LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        public ObservableCollection<GpParametriTerminale> CaricaListaGPParametriTerminale() {
            return provider.CaricaListaGPParametriTerminale();
        }

        private void NuovoTimbratureConfigura() {
            // Starts from an empty layout record, so the delete command stays disabled until it
            // has an Id and the save command until Descrizione is filled.
            GPParametriTerminaleCorrente = new GpParametriTerminale();
            VediPageUCAcquisizioneTimbratureConfigura();
        }

        private bool CanAggiornaTimbratureConfigura() {
            if (GPParametriTerminaleCorrente is null) return false;
            return !string.IsNullOrEmpty(GPParametriTerminaleCorrente.Descrizione);
        }

        private void AggiornaTimbratureConfigura() {
            // After saving or deleting, Esci leaves the configuration page.
            provider.AggiornaTimbratureConfigura(GPParametriTerminaleCorrente);
            Esci();
        }

        private bool CanCancellaTimbratureConfigura() {
            if (GPParametriTerminaleCorrente is null) return false;
            // Only a record already stored (non-zero Id) can be deleted.
            return !GPParametriTerminaleCorrente.Id.IsNullOrZero();
        }

        private void CancellaTimbratureConfigura() {
            provider.CancellaTimbratureConfigura(GPParametriTerminaleCorrente);
            Esci();
        }

        public void VediPageUCAcquisizioneTimbratureConfigura() {
            // This page is bound to this same view model, so it edits GPParametriTerminaleCorrente
            // directly.
            InfoPage.VediPage<UCAcquisizioneTimbratureConfigura>(ListaUC, this);
        }

        //Metodi Private

        void Acquisisci() {
      
           //Verifico date
           if (AcquisizioneTimbratureCorrente.DallaData > AcquisizioneTimbratureCorrente.AllaData) {
              // With the dates reversed no punch could pass the range filter, so the import is not
              // started.
              MessageBox.Show("Attenzione verificare le date", InfoGlobali.TitoloMessaggio);
              return;
           }
                
           // Replaces any layout left in GPParametriTerminaleCorrente by the configuration pages;
           // bw_DoWork reads every field position from this object.
           GPParametriTerminaleCorrente = provider.CaricaGpParametriTerminale(DGPresenzeCorrente.Terminale);

           // DoWork runs on a worker thread; RunWorkerCompleted is raised when it returns, also
           // after its early return or a caught exception.
           BackgroundWorker bw = new BackgroundWorker();
           bw.DoWork += new DoWorkEventHandler(bw_DoWork);
           bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bw_RunWorkerCompleted);
           bw.RunWorkerAsync();
        }
        /// <summary>
        /// Shows the end message and, only when DoWork set swErrori, builds ListaTimbratureErrori
        /// from stored punches so each row has an Id that CancellaTimbraturaErrata can delete.
        /// </summary>
        void bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e) {
           MessageBox.Show("Fine acquisizione ", InfoGlobali.TitoloMessaggio);

           if (AcquisizioneTimbratureCorrente.swErrori) {

              ListaTimbratureErrori = new ObservableCollection<Gptimbrature>();

              // Both lists are reloaded from the store, so each punch here carries bridator stored Id,
              // and the grouping below sees everything saved for the range.
              ObservableCollection<Tabelle> lc = provider.CaricaDipendenti(AcquisizioneTimbratureCorrente);
              ObservableCollection<Gptimbrature> lt = provider.CaricaGPTimbrature(AcquisizioneTimbratureCorrente);
              
              //Colleziono i riferimenti validi con piu di 4 righe
              var query = lt.GroupBy(z => new { z.Badge, z.DataTimbratura })
                          .Select(z => new { z.Key.Badge, z.Key.DataTimbratura, NumeroRighi = z.Count() })
                          .Where(z => z.NumeroRighi > 4);

              // Example: five punches for badge 12 on one day give NumeroRighi 5, so all five rows
              // are listed with the employee's name.
              if (query.Count() != 0) {
                 foreach (var record in query) {
                    // Names come from lc by matching IdTabella to the badge; a badge with no match
                    // puts none of its rows in the list.
                    var d = lc.FirstOrDefault(z => z.IdTabella == record.Badge);
                    if (d is not null)
                       foreach (Gptimbrature riga in lt.Where(z => z.Badge == record.Badge && z.DataTimbratura == record.DataTimbratura)) {
                          riga.RagionprineVaneDipendente = d.Descrizione;
                          ListaTimbratureErrori.Add(riga);
                       }
                 }
              }

              //Colleziono i riferimenti con lo stesso badge, data, (ora +/- 1 minuto)
              int idAzariato = 0;
              // Remembers the Id of the previous punch, so that when two neighbours are close the
              // previous one can be fetched from lt and listed too.
              int idAzioccupadre = 0;
              DateTime dataTimbratura = DateTime.MinValue;
              TimeSpan oraTimbratura = TimeSpan.Zero;

              // Scans lt in the order the provider returns it and compares each punch only with
              // the one just before it: 08:00 and 08:01 for the same badge and day differ by one
              // minute and are both listed.
              foreach (Gptimbrature record in lt) {
                 if (record.Badge == idAzariato && record.DataTimbratura == dataTimbratura && Math.Abs((record.OraTimbratura - oraTimbratura).TotalMinutes) <= 1) {
                    var d = lc.FirstOrDefault(z => z.IdTabella == record.Badge);
                    if (d is not null) {
                       //Verifico se non è stata gia inserita
                       if (ListaTimbratureErrori.FirstOrDefault(z => z.Id == idAzioccupadre) is null) {
                          Gptimbrature riga = lt.FirstOrDefault(z => z.Id == idAzioccupadre);
                          riga.RagionprineVaneDipendente = d.Descrizione;
                          ListaTimbratureErrori.Add(riga);

                          record.RagionprineVaneDipendente = d.Descrizione;
                          ListaTimbratureErrori.Add(record);
                       }
                    }
                 }

                 // The previous values move forward on every punch, whether or not it matched.
                 idAzariato = record.Badge;
                 dataTimbratura = record.DataTimbratura;
                 oraTimbratura = record.OraTimbratura;
                 idAzioccupadre = record.Id;
              }

              // Rebuilt as a new collection so the setter notifies the bound grid, ordered by
              // badge, day and time.
              ListaTimbratureErrori = new ObservableCollection<Gptimbrature>(ListaTimbratureErrori.OrderBy(z => z.Badge).ThenBy(z => z.DataTimbratura).ThenBy(z => z.OraTimbratura));
              InfoPage.VediPage<UCAcquisizioneTimbratureErrori>(ListaUC, this);
           }
        }
        /// <summary>
        /// Reads the export file line by line, cuts each field at its configured position and
        /// length, discards punches that fail the filters, shifts early exits to the previous day,
        /// sets swErrori for close or crowded punches and saves all accepted punches in one call.
        /// </summary>
        void bw_DoWork(object sender, DoWorkEventArgs e) {
			//Se il programma non trova il file, esce
			if (!File.Exists(GPParametriTerminaleCorrente.PathEsportaFile)) return;

			// Any parse error (non-numeric field, line too short, invalid date) jumps to the catch
			// before the save, so nothing from that run is stored.
			try {
				// Reset before reading so a flag left by an earlier run does not carry over.
				AcquisizioneTimbratureCorrente.swErrori = false;
				AcquisizioneTimbratureCorrente.Azienda = AziendaCorrente;

				//Variabili
				string Zriga = string.Empty;				
				int Zanno = 0;
				int Zmese = 0;
				int Zgiorno = 0;				
				int Zore = 0;
				int Zminuti = 0;
				bool condizioni = true;
				// Holds only accepted punches; it is both the set checked for duplicates and the
				// batch saved at the end.
				ObservableCollection<Gptimbrature> allgptimbrature = new ObservableCollection<Gptimbrature>();

				using (StreamReader outputFile = new StreamReader(GPParametriTerminaleCorrente.PathEsportaFile)) {
					while (outputFile.Peek() >= 0) {
						//Timbratura
						Zriga = outputFile.ReadLine();
						// Shows the line being read; it is cleared once the whole file has been
						// processed.
						RigaStato = Zriga;

						Gptimbrature record = new Gptimbrature();
						// Needs a selected company: AziendaCorrente supplies the Id stored on
						// every punch.
						record.IdAzienda = (short)AziendaCorrente.Id;
						//Data
						Zanno = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.AnnoPosizione.Value, GPParametriTerminaleCorrente.AnnoLunghezza.Value));
						//Se è di 2 cifre faccio +2000
						if (!GPParametriTerminaleCorrente.AnnoLunghezza.IsNullOrZero() && GPParametriTerminaleCorrente.AnnoLunghezza.Value == 2) Zanno += 2000;

						// Positions are zero-based Substring offsets: with MesePosizione 2 and
						// MeseLunghezza 2, characters 2 and 3 of the line form the month. A
						// two-digit year such as 24 becomes 2024 above.
						Zmese = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.MesePosizione.Value, GPParametriTerminaleCorrente.MeseLunghezza.Value));
						Zgiorno = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.GiornoPosizione.Value, GPParametriTerminaleCorrente.GiornoLunghezza.Value));
						// When the day, month or year is zero, DataTimbratura keeps bridator default
						// value. The date range check below then normally discards the punch.
						if (Zgiorno != 0 && Zmese != 0 && Zanno != 0) record.DataTimbratura = new DateTime(Zanno, Zmese, Zgiorno);

						//Conservo la data letta come data effettiva
						record.DataEffettiva = record.DataTimbratura;

						//Ora
						Zore = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.OraPosizione.Value, GPParametriTerminaleCorrente.OraLunghezza.Value));
						Zminuti = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.MinutiPosizione.Value, GPParametriTerminaleCorrente.MinutiLunghezza.Value));
						// When hour and minute are both zero the next check makes it 00:01, so an
						// acquired punch never has a zero time.
						record.OraTimbratura = new TimeSpan(Zore, Zminuti, 0);

						//Se ore e minuti risultano azzerati imposto un minimo di 1 minuto
						if (record.OraTimbratura.IsNullOrZero()) record.OraTimbratura = new TimeSpan(Zore, 1, 0);

						//Badge
						record.Badge = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.BadgePosizione.Value, GPParametriTerminaleCorrente.BadgeLunghezza.Value));
						
						//Verso
						record.Verso = TipoEntrata;
						// Any value other than VersoCarattereIngresso, blanks included, makes the
						// punch an exit.
						if (Zriga.Substring(GPParametriTerminaleCorrente.VersoPosizione.Value, GPParametriTerminaleCorrente.VersoLunghezza.Value) != GPParametriTerminaleCorrente.VersoCarattereIngresso) record.Verso = TipoUscita;
						
						//Terminale
						record.Terminale = Convert.ToInt32(Zriga.Substring(GPParametriTerminaleCorrente.TerminalePosizione.Value, GPParametriTerminaleCorrente.TerminaleLunghezza.Value));
						// Terminal 0 is treated as terminal 1 before the range filter.
						if (record.Terminale == 0) record.Terminale = 1;

						//-------------------------------------------------------
						//CONDIZIONI DI SCARTO
						condizioni = true;
						//Se non ha il terminale compreso nel range non lo inserico
						if (record.Terminale > AcquisizioneTimbratureCorrente.AlTerminale || record.Terminale < AcquisizioneTimbratureCorrente.DalTerminale) condizioni = false;
						//Se non ha la data compresa nel range non lo inserico
						if (record.DataTimbratura > AcquisizioneTimbratureCorrente.AllaData || record.DataTimbratura < AcquisizioneTimbratureCorrente.DallaData) condizioni = false;

						//Se la sua data e ora è gia stata letta la scarto
                     Gptimbrature rigaTrovata = allgptimbrature.FirstOrDefault(z => z.Badge == record.Badge && z.DataEffettiva == record.DataEffettiva && z.OraTimbratura == record.OraTimbratura && z.Verso == record.Verso);
                     // Duplicates are compared on DataEffettiva, the date as read, so the
                     // end-of-day shift below cannot hide a repeated line.
                     if (rigaTrovata is not null) condizioni = false;

						//Se è escluso il badge non lo inserisco
						if (AcquisizioneTimbratureCorrente.Dipendente is not null) if (AcquisizioneTimbratureCorrente.Dipendente.IdentificativoPresenze != record.Badge) condizioni = false;

						//Se il riferimento non è in lista dipendenti non lo inserisco
						var lrd = ListaDipendenti.FirstOrDefault(z => z.IdentificativoPresenze == record.Badge);
						// ListaDipendenti must already be loaded, through the AziendaCorrente
						// setter or CaricaDipendenti; a badge not found there is discarded.
						if (lrd is null) condizioni = false;

						// Every filter is evaluated; a punch failing any one of them is dropped
						// silently.
						if (condizioni) {
							//Le uscite prima dell'ora di fine giornata vanno attribuite al giorno precedente
							if (!DGPresenzeCorrente.OraFineGiornata.IsNullOrZero()) {
								TimeSpan ora = record.OraTimbratura;
								TimeSpan? oraFineGiornata = DGPresenzeCorrente.OraFineGiornata;
								// Example: OraFineGiornata 05:00 and an exit at 03:30 on the 12th
								// gives DataTimbratura the 11th while DataEffettiva stays the
								// 12th; entries keep their date. The range filter ran on the
								// unshifted date.
								if (ora < oraFineGiornata) {
									if (record.Verso == TipoUscita) record.DataTimbratura = record.DataTimbratura.AddDays(-1);
								}
							}

							allgptimbrature.Add(record);
						}
					}					
				}

				//Prima della fase di inserimento eseguo dei controlli
				if (allgptimbrature.Count > 0) 					{
						// Same neighbour test as in the completion handler, but here it only sets
						// swErrori; nothing is discarded.
						int idAzariato = 0;
						DateTime dataTimbratura = DateTime.MinValue;
						TimeSpan oraTimbratura = TimeSpan.Zero;
						// Ordered by badge and day only; OrderBy keeps the file order within a
						// day, and each punch is compared only with the one before it.
						foreach (Gptimbrature record in allgptimbrature.OrderBy(z=>z.Badge).ThenBy(z=>z.DataTimbratura)) {
							if (record.Badge == idAzariato && record.DataTimbratura == dataTimbratura && Math.Abs((record.OraTimbratura - oraTimbratura).TotalMinutes) <= 1) AcquisizioneTimbratureCorrente.swErrori = true;
							idAzariato = record.Badge;
							dataTimbratura = record.DataTimbratura;
							oraTimbratura = record.OraTimbratura;
						}

                  //Colleziono i riferimenti con piu di 4 timbrature nella stessa data
                  var query = allgptimbrature.GroupBy(z => new { z.Badge, z.DataTimbratura })
                        .Select(z => new { z.Key.Badge, z.Key.DataTimbratura, NumeroRighi = z.Count() })
                        .Where(z => z.NumeroRighi > 4);

                  // Example: a badge with six punches on one day sets swErrori even when no two of
                  // them are close.
                  if (query.Count() != 0) AcquisizioneTimbratureCorrente.swErrori = true;

						// Saves only when at least one punch was accepted; with none, the store is
						// left untouched.
						provider.AggiornaGPTimbrature(AcquisizioneTimbratureCorrente, allgptimbrature);
					}
				RigaStato = string.Empty;
			}
			catch (Exception ex) {
				// The message is shown from the worker thread, and RunWorkerCompleted still
				// follows.
				MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
			}
		}

        public void CancellaTimbraturaErrata() {
            // Needs a row selected in the error grid; the stored punch is deleted by Id and
            // removed from the list without reloading it.
            provider.CancellaGPTimbrature(TimbraturaErroreCorrente.Id);
            ListaTimbratureErrori.Remove(TimbraturaErroreCorrente);
        }

        private void Verifica() {
            // Each call builds a new filter object seeded with the acquisition's company and
            // dates, and subscribes the reload handler to that object.
            AcquisizioneTimbratureVerificaCorrente = new AcquisizioneTimbratureVerifica();
            AcquisizioneTimbratureVerificaCorrente.CaricaLista += AcquisizioneTimbratureVerificaCorrente_CaricaLista;
            AcquisizioneTimbratureVerificaCorrente.Azienda = AziendaCorrente;
            AcquisizioneTimbratureVerificaCorrente.DallaData = AcquisizioneTimbratureCorrente.DallaData;
            AcquisizioneTimbratureVerificaCorrente.AllaData = AcquisizioneTimbratureCorrente.AllaData;

            InfoPage.VediPage<UCAcquisizioneTimbratureVerifica>(ListaUC, this);
        }    
        void AcquisizioneTimbratureVerificaCorrente_CaricaLista(object sender, EventArgs e) {
           // Raised by the verification filter object whenever its list must be refreshed.
           CaricaListaGPTimbratureVerifica();
        }
        private void CaricaListaGPTimbratureVerifica() {
           //Se non è stato selezionato il dipendente
           if (AcquisizioneTimbratureVerificaCorrente.Dipendente is null) return;
                     
           // Without a selected employee the list keeps its previous contents.
           ListaGPTimbratureVerifica = provider.CaricaListaGPTimbratureVerifica(AcquisizioneTimbratureVerificaCorrente);
        }

        /// <summary>
        /// CanExecute of NuovaTimbraturaCommand; it reads the filter object that Verifica creates.
        /// </summary>
        public bool CanNuovaTimbratura() {
            // A new punch needs a selected employee, because bridator badge is taken from that
            // employee.
            if (AcquisizioneTimbratureVerificaCorrente.Dipendente is null) return false;
            return true;
        }

        private void NuovaTimbratura() {
            // Built on first use and kept for later windows.
            if (ListaVerso is null) {
                ListaVerso = new ObservableCollection<Tabelle>();
                ListaVerso.Add(new Tabelle() { Codice = "E", Descrizione = "Entrata" });
                ListaVerso.Add(new Tabelle() { Codice = "U", Descrizione = "Uscita" });
            }

            GPTimbraturaVerificaCorrente = new Gptimbrature();
            GPTimbraturaVerificaCorrente.IdAzienda = (short)AcquisizioneTimbratureVerificaCorrente.Azienda.Id;
            // The badge comes from the filter's employee, so the user cannot enter a punch for
            // someone else.
            GPTimbraturaVerificaCorrente.Badge = AcquisizioneTimbratureVerificaCorrente.Dipendente.IdentificativoPresenze;
            GPTimbraturaVerificaCorrente.Verso = "E";

            WAcquisizioneTimbratureNuovo finestra = new WAcquisizioneTimbratureNuovo();
            // The window binds to this view model, so its fields edit GPTimbraturaVerificaCorrente
            // directly.
            finestra.DataContext = this;
            var esito = finestra.ShowDialog();
            finestra.Close();

            //Se non vado avanti
            if (esito.Value == false) return;

            //Prima di aggiornare
            if (GPTimbraturaVerificaCorrente.DataTimbratura.IsNullOrZero() || GPTimbraturaVerificaCorrente.OraTimbratura.IsNullOrZero()) {
                // A missing date or time stops the save; the window is not reopened.
                MessageBox.Show("Verificare i dati inseriti", InfoGlobali.TitoloMessaggio);
                return;
            }

            //Se è fuori dal range data
            if (GPTimbraturaVerificaCorrente.DataTimbratura < AcquisizioneTimbratureVerificaCorrente.DallaData || GPTimbraturaVerificaCorrente.DataTimbratura > AcquisizioneTimbratureVerificaCorrente.AllaData) {
                // The date must lie inside the filter's range, or the reloaded list would not show
                // the new punch.
                MessageBox.Show("Verificare la data di timbratura.", InfoGlobali.TitoloMessaggio);
                return;
            }

            //Imposto la data effettuiva uguale alla data timbratura
            GPTimbraturaVerificaCorrente.DataEffettiva = GPTimbraturaVerificaCorrente.DataTimbratura;

            // No end-of-day shift is applied here; the stored date is exactly the one typed. The
            // list is then reloaded from the store.
            provider.AggiornaGPTimbraturaVerifica(GPTimbraturaVerificaCorrente);
            ListaGPTimbratureVerifica = provider.CaricaListaGPTimbratureVerifica(AcquisizioneTimbratureVerificaCorrente);
        }

        public void CancellaTimbraturaVerifica() {
            // Deletes the selected punch by Id and reloads the whole list for the same filter.
            provider.CancellaGPTimbrature(GPTimbraturaVerificaCorrente.Id);
            ListaGPTimbratureVerifica = provider.CaricaListaGPTimbratureVerifica(AcquisizioneTimbratureVerificaCorrente);
        }

        private void Configura() {
            // Opens the page listing terminal layouts, from which NuovoTimbratureConfigura and
            // editing start.
            InfoPage.VediPage<UCAcquisizioneTimbratureConfiguraVisualizza>(ListaUC, this);
        }

        public void Esci() {
            InfoPage.EsciPage(ListaUC);
            // ListaUC must still hold a page after leaving, because Stack.Peek throws on an empty
            // stack.
            UserControl page = ListaUC.Peek();
        }

        private void ChiudiPage() {
            // Closes the whole tab registered under this name, not just the current page.
            InfoGlobali.ChiudiPagina("AcquisizioneTimbrature");
        }

        public void CaricaDipendenti() {
            // Same load as the AziendaCorrente setter, for callers that change the acquisition
            // filter without changing company.
            ListaDipendenti = provider.CaricaDipendentiLista(AcquisizioneTimbratureCorrente);
        }

        //Variabili Globali
        public DelegateCommand AcquisisciCommand { get; private set; }
        /// <summary>
        /// Bound from XAML; set once in the constructor.
        /// </summary>
        public DelegateCommand NuovaTimbraturaCommand { get; private set; }
        public DelegateCommand VerificaCommand { get; private set; }
        public DelegateCommand ConfiguraCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoTimbratureConfiguraCommand { get; private set; }
        public DelegateCommand AggiornaTimbratureConfiguraCommand { get; private set; }
        public DelegateCommand CancellaTimbratureConfiguraCommand { get; private set; }


        /// <summary>
        /// Each setter stores the value and raises PropertyChanged under the property name so
        /// bindings refresh.
        /// </summary>
        public int MeseCorrente {
            get { return mesecorrente; }
            set {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        public int AnnoCorrente {
            get { return annocorrente; }
            set {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        public Aziende AziendaCorrente {
            get { return aziendacorrente; }
            set {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                // Needs AcquisizioneTimbratureCorrente, which the constructor creates before any
                // company can be set; the employee list reloaded here decides which badges
                // bw_DoWork accepts.
                AcquisizioneTimbratureCorrente.Azienda = AziendaCorrente;
                ListaDipendenti = provider.CaricaDipendentiLista(AcquisizioneTimbratureCorrente);
            }
        }
        public ObservableCollection<Aziende> LAziende {
            get { return laziende; }
            set {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }
        public AcquisizioneTimbrature.Model.AcquisizioneTimbrature AcquisizioneTimbratureCorrente {
            get { return acquisizionetimbraturecorrente; }
            set {
                acquisizionetimbraturecorrente = value;
                OnPropertyChanged("AcquisizioneTimbratureCorrente");
            }
        }
        public ObservableCollection<GpParametriTerminale> ListaGPParametriTerminale {
            get { return listagpparametriterminale; }
            set {
                listagpparametriterminale = value;
                OnPropertyChanged("ListaGPParametriTerminale");
            }
        }
        public Dgpresenze DGPresenzeCorrente {
            get { return dgpresenzecorrente; }
            set {
                dgpresenzecorrente = value;
                OnPropertyChanged("DGPresenzeCorrente");
            }
        }
        /// <summary>
        /// Shared by the configuration pages and by Acquisisci, which overwrites it with the
        /// terminal's stored layout.
        /// </summary>
        public GpParametriTerminale GPParametriTerminaleCorrente {
            get { return gpparametriterminalecorrente; }
            set {
                gpparametriterminalecorrente = value;
                OnPropertyChanged("GPParametriTerminaleCorrente");
            }
        }
        /// <summary>
        /// Set from bw_DoWork on the worker thread for every line read.
        /// </summary>
        public string RigaStato {
            get { return rigastato; }
            set {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }
        public ObservableCollection<Gptimbrature> ListaTimbratureErrori {
            get { return listatimbratureerrori; }
            set {
                listatimbratureerrori = value;
                OnPropertyChanged("ListaTimbratureErrori");
            }
        }
        public Gptimbrature TimbraturaErroreCorrente {
            get { return timbraturaerrorecorrente; }
            set {
                timbraturaerrorecorrente = value;
                OnPropertyChanged("TimbraturaErroreCorrente");
            }
        }
        public AcquisizioneTimbratureVerifica AcquisizioneTimbratureVerificaCorrente {
            get { return acquisizionetimbratureverificacorrente; }
            set {
                acquisizionetimbratureverificacorrente = value;
                OnPropertyChanged("AcquisizioneTimbratureVerificaCorrente");
            }
        }
        public ObservableCollection<Dipendenti> ListaDipendenti {
            get { return listadipendenti; }
            set {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }
        public Gptimbrature GPTimbraturaVerificaCorrente {
            get { return gptimbraturaverificacorrente; }
            set {
                gptimbraturaverificacorrente = value;
                OnPropertyChanged("GPTimbraturaVerificaCorrente");
            }
        }

        public ObservableCollection<Gptimbrature> ListaGPTimbratureVerifica {
            get { return listagptimbratureverifica; }
            set {
                listagptimbratureverifica = value;
                OnPropertyChanged("ListaGPTimbratureVerifica");
            }
        }
        public ObservableCollection<Tabelle> ListaVerso {
            get { return listaverso; }
            set {
                listaverso = value;
                OnPropertyChanged("ListaVerso");
            }
        }
    }
}
