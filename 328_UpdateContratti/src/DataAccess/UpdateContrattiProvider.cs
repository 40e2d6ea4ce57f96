/*
 * Reads and writes contract data for a contract-update tool: contracts, levels, pay elements, pay
 * values and a log of downloaded updates. Each method that touches the database opens its own
 * LibreriaDBContext, or a LibreriaSystemContext in GetCliente, and does its work inside that using
 * block. Writes are made there through SaveChanges or Libreria.GestioneDB.Salvadati, so no tracked
 * entities are shared between calls. The only state kept on the instance is ListaContratti, filled
 * once when the object is built. Rows in aggiornamentocontratti serve as a log of updates keyed by
 * Descrizione, and a marker row written by SincronizzaUpdate is what swUpdateNomi looks for and
 * GetDatiStorici leaves out.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Net.WebSockets;
using static Contratti;

namespace UpdateContratti.DataAccess
{
    public class UpdateContrattiProvider
    {
        /// <summary>
        /// Sorted contract list built by caricadati in the constructor; GetContrattiZENRELOR hands
        /// out this same instance.
        /// </summary>
        public ObservableCollection<Model.InfoContratto> ListaContratti { get; set; }

        public ObservableCollection<Model.InfoContratto> ListaElementi { get; set; }

        public ObservableCollection<Model.Info> DatiDaImportare { get; set; }

        /// <summary>
        /// UNC folder path made from the server name and shared folder name in
        /// Libreria.InfoGlobali, with an ExportContratti subfolder and a trailing backslash.
        /// </summary>
        private string NomeDir = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\ExportContratti\";





        /// <summary>
        /// Building the provider queries the database at once, so the database must be reachable
        /// before an instance can be created.
        /// </summary>
        public UpdateContrattiProvider ()
        {
            caricadati();

        }

		/// <summary>
		/// Loads every contract's Id, Codice and Descrizione and replaces ListaContratti with them,
		/// ordered by Descrizione.
		/// </summary>
		private void caricadati()
		{
			using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
			{
				ObservableCollection <Model.InfoContratto> infoContrattis = new ObservableCollection<Model.InfoContratto>();	

                // Only the three columns needed are projected, and ToList runs the query before
                // the loop below fills the models.
                var q1 = (from contra in libreriadb.contratti
                          select new { contra.Id, contra.Codice, contra.Descrizione }).ToList();
    
                foreach (var c in q1)
                {
                    infoContrattis.Add(new Model.InfoContratto()
                    {
                        Id = c.Id,
                        Codice = c.Codice,
                        Descrizione = c.Descrizione
                    });
                }

                // The sorted copy becomes the public list, so contracts added to the database
                // after construction are not shown until a new provider is built.
                ListaContratti = new ObservableCollection<Model.InfoContratto>(infoContrattis.OrderBy(x => x.Descrizione));

			}

		}

        /// <summary>
        /// Returns the list loaded at construction and not a fresh query, so callers share and see
        /// the same collection object.
        /// </summary>
        public ObservableCollection<Model.InfoContratto> GetContrattiZENRELOR ()
        {
            return ListaContratti;
   
        }

  

        internal ObservableCollection<Model.InfoContratto> GetContratti()
        {
            ObservableCollection<Model.InfoContratto> ListaInfoContratto = new ObservableCollection<Model.InfoContratto>();

            return ListaInfoContratto;
 
        }

        /// <summary>
        /// Adds one sincrocontratti row pairing a ZENRELOR code with a client code. Nothing checks
        /// for an existing pair, so calling it twice with the same values stores two rows.
        /// </summary>
        internal void AggiornaSincro(int codiceZENRELOR, int codiceCliente)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.sincrocontratti s = new Libreria.Model.sincrocontratti();

                s.CodiceZENRELOR = codiceZENRELOR;
                s.CodiceCliente = codiceCliente;

                libreriadb.sincrocontratti.Add(s);

                libreriadb.SaveChanges();

            }
        }

        /// <summary>
        /// Returns every sincrocontratti row copied into Model.SincroContratti objects; the list is
        /// built in full before the context is disposed.
        /// </summary>
        public ObservableCollection<Model.SincroContratti> GetSincro()
        {
            ObservableCollection<Model.SincroContratti> Lista = new ObservableCollection<Model.SincroContratti>();

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var item in libreriadb.sincrocontratti)
                {
                    Lista.Add(new Model.SincroContratti()
                    {
                        Id = item.Id,
                        CodiceCliente = item.CodiceCliente,
                        CodiceZENRELOR = item.CodiceZENRELOR
                    }); 
                }
                
                return Lista;
            }
        }

        /// <summary>
        /// Returns every sector as an Id and Descrizione pair, in the order the database yields
        /// them.
        /// </summary>
        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetSettori()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> Lista = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                var q1 = (from lsettori in libreriadb.settori
                          select new { lsettori.Id, lsettori.Descrizione }).ToList();
    
                foreach (var s in q1)
                {
                    Lista.Add(new Libreria.GestioneTabelle.Tabelle()
                    {
                        Id = s.Id,
                        Descrizione = s.Descrizione
                    });
                }
                
                return Lista;
            }               
        }

        /// <summary>
        /// Looks up the contract by its Codice and returns its IdSettore. First throws when no
        /// contract has that code, so callers must pass an existing code.
        /// </summary>
        internal int GetIdSettore(int codicecontratto)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
  
                Libreria.Model.contratti q1 = libreriadb.contratti.Where(x => x.Codice == codicecontratto)
                .First();


                return q1.IdSettore;

            }
        }

        /// <summary>
        /// Links a level to an element only when that pair is not already stored, so repeated calls
        /// with the same ids add a single row.
        /// </summary>
        internal void AggiornaLivelloElemento(int idlivello, int idelemento)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.livellielementi livelloelemento = libreriadb.livellielementi
                    .Where(x => x.IdElemento == idelemento && x.IdLivello == idlivello)
                    .FirstOrDefault();

                if (livelloelemento == null)
                {
                    // Unlike the links made by NuovoElemento, this row gets no Progressivo value
                    // here.
                    livelloelemento = new Libreria.Model.livellielementi();
                    livelloelemento.IdLivello = idlivello;
                    livelloelemento.IdElemento = idelemento;  

                    libreriadb.livellielementi.Add(livelloelemento);  

                    libreriadb.SaveChanges();

                }

            }
        }

        /// <summary>
        /// Stamps the contract with the current time as its update date and with createDate as its
        /// publication date; an unknown id changes nothing.
        /// </summary>
        internal void AggiornaDatiInfo(int idcontratto, DateTime createDate)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.contratti contra = libreriadb.contratti
                    .Where(x => x.Id == idcontratto)
                    .FirstOrDefault();

                if (contra != null) {

                    contra.DataAggiornamento = DateTime.Now;
                    contra.DataPubblicazione = createDate;

                    Libreria.GestioneDB.Salvadati(libreriadb);
                }

            }

        }

        /// <summary>
        /// Stores the ZENRELOR id on a pay element; when no element has that Id the call does
        /// nothing and reports no error.
        /// </summary>
        internal void SalvaCodiceZENRELOR (int idelemento, int id)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.elementiretributivi elemento = libreriadb.elementiretributivi
                    .Where(x => x.Id == idelemento)
                    .FirstOrDefault();

                if (elemento != null)
                {
                    elemento.IdZENRELOR = id;

                    libreriadb.SaveChanges();

                }

            }
        }


       /// <summary>
       /// True when any pay value exists for the contract at exactly this date. Rows written
       /// through the single-row CreaValorePaga always fall on day 1, so a date on any other day
       /// will not match those.
       /// </summary>
       internal bool EsisteDecorrenza(int idcontratto, DateTime decorrenza)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.valoripaga valorepaga = libreriadb.valoripaga
                    .Where(x => x.IdContratto == idcontratto && x.Decorrenza == decorrenza)
                    .FirstOrDefault();

                return (valorepaga != null);
            }


        }

        /// <summary>
        /// Records a downloaded update once, keyed by its physical name stored in Descrizione.
        /// </summary>
        public void AggiornaUpdate (Model.Info aggiornamento)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {


                var trovato = libreriadb.aggiornamentocontratti
                    .Where(x => x.Descrizione == aggiornamento.NomeFisico)
                    .FirstOrDefault();

                // A row with the same Descrizione means the update is already logged, so nothing
                // is added and the call returns.
                if (trovato != null) return;


                Libreria.Model.aggiornamentocontratti agcontratti = new Libreria.Model.aggiornamentocontratti();

                agcontratti.Descrizione = aggiornamento.NomeFisico;
                agcontratti.NomeContratto = aggiornamento.NomeLogico;
                // New log rows carry IdContratto 0 and TipoAggiornamento 0, and DataPubblicazione
                // is the time of the call, not the publication date of the file.
                agcontratti.IdContratto = 0;
                agcontratti.TipoAggiornamento = (byte) 0;
                agcontratti.DataPubblicazione = DateTime.Now;

                libreriadb.aggiornamentocontratti.Add(agcontratti);

                libreriadb.SaveChanges();

            }

        }

        /// <summary>
        /// Returns the logged updates for display, each marked as not selected.
        /// </summary>
        public ObservableCollection<Model.Info> GetDatiStorici()
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                // Rows with IdContratto 9999 are the marker rows written by SincronizzaUpdate, and
                // rows without a NomeContratto have no logical name to show, so both are left out.
                ObservableCollection<Model.Info> infos = new ObservableCollection<Model.Info>(libreriadb.aggiornamentocontratti
                    .Where(dati => dati.IdContratto != 9999 && dati.NomeContratto != null)
                    .Select(dati => new Model.Info
                     {
                         NomeLogico = dati.NomeContratto,
                         Selezionata = false,
                         NomeFisico = dati.Descrizione,
                         DataPubblicazione = dati.DataPubblicazione,

                     }));

                return infos;

            }

        }


        /// <summary>
        /// Maps a CodiceCNEL value to a contract Id, returning 0 both when no contract has it and
        /// when more than one does.
        /// </summary>
        internal int GetContratto (string ccnl)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                // With two contracts sharing the code, the count is 2, the method returns 0 at
                // once and the lookup below never runs.
                if (libreriadb.contratti.Where(x => x.CodiceCNEL == ccnl).Count() > 1) return 0;

                Libreria.Model.contratti contra = libreriadb.contratti
                    .Where(x => x.CodiceCNEL == ccnl)
                    .FirstOrDefault();

                int id;

                if (contra == null) id = 0;
                else id = contra.Id;

                return id;
            }
        }



        /// <summary>
        /// Sets CodiceCNEL on the contract with this Id and saves through
        /// Libreria.GestioneDB.Salvadati; an unknown id changes nothing.
        /// </summary>
        internal void SettaCCNL(int idcontratto, string ccnl)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.contratti contra = libreriadb.contratti
                    .Where(x => x.Id == idcontratto)
                    .FirstOrDefault();

                if (contra != null)
                {
                    contra.CodiceCNEL = ccnl;
                    Libreria.GestioneDB.Salvadati(libreriadb);
                }

            }
        }

        /// <summary>
        /// Stores the Edotto code on a pay element; a missing element leaves the database
        /// unchanged.
        /// </summary>
        internal void SalvaCodiceEdotto(int idelemento, string codiceedotto)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.elementiretributivi elemento = libreriadb.elementiretributivi
                    .Where(x => x.Id == idelemento)
                    .FirstOrDefault();

                if (elemento != null)
                {
                    elemento.CodiceEdotto = codiceedotto;

                    libreriadb.SaveChanges();

                }

            }
        }


        /// <summary>
        /// Creates or updates the pay value for one contract, level, element and start date, always
        /// keyed on the first day of the month.
        /// </summary>
        internal void CreaValorePaga(int idcontratto, int idelemento, int idlivello, DateTime decorrenza, decimal valore)
        {
            // A date on day 17 becomes day 1 of the same month and year, so every date within a
            // month lands on one row.
            if (decorrenza.Day != 1) decorrenza = new DateTime(decorrenza.Year, decorrenza.Month, 1);

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.valoripaga valorepaga = libreriadb.valoripaga
                    .Where(x => x.IdContratto == idcontratto && x.IdLivello == idlivello && x.IdElemento == idelemento && x.Decorrenza == decorrenza)
                    .FirstOrDefault();
                if (valorepaga == null)
                {
                    // The new entity is added before its key fields are set; this is harmless
                    // because all fields are filled before SaveChanges below.
                    valorepaga = new Libreria.Model.valoripaga();
                    libreriadb.valoripaga.Add(valorepaga);
                    valorepaga.IdContratto = idcontratto;
                    valorepaga.IdLivello = idlivello;
                    valorepaga.IdElemento = idelemento;
                    valorepaga.Decorrenza = decorrenza;
                }

                // Runs for both new and existing rows, so an existing value is overwritten with
                // the new amount.
                valorepaga.Valore = valore;
                libreriadb.SaveChanges();
            }

        }

        /// <summary>
        /// Same change as SettaCCNL, but it saves with SaveChanges directly instead of through
        /// Libreria.GestioneDB.Salvadati.
        /// </summary>
        internal void AggiornaCCNL(int idcontratto, string ccnl)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.contratti contra = libreriadb.contratti
                .Where(x => x.Id == idcontratto)
                .FirstOrDefault();

                if (contra != null)
                {
                    contra.CodiceCNEL = ccnl;
                    libreriadb.SaveChanges();

                }

            }

        }

        /// <summary>
        /// Returns the contract's levels, each copied into a Model.Livello by
        /// Libreria.GestioneDB.CopiaProprieta.
        /// </summary>
        internal ObservableCollection<Model.Livello> GetLivelli(int idcontratto)
        {
            ObservableCollection <Model.Livello> Livelli = new ObservableCollection<Model.Livello>();

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                var datilivelli = libreriadb.livelli
                    .Where(x => x.IdContratto == idcontratto);

                foreach (var livello in datilivelli)
                {
                    Model.Livello L = new Model.Livello();
                    Libreria.GestioneDB.CopiaProprieta(livello, L);
                    
                    Livelli.Add(L);
                }
                return Livelli;
            }
        }

        /// <summary>
        /// This overload stores a ZENRELOR id on the level; the string overload below changes the
        /// level's Codice instead.
        /// </summary>
        internal void AggiornaLivello (int idlivellodnr, int id)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.livelli livello = libreriadb.livelli
                    .Where(x => x.Id == idlivellodnr)
                    .FirstOrDefault();

                if (livello != null)
                {
                    livello.IdZENRELOR = id;
                    libreriadb.SaveChanges();
                }


            }
        }

        /// <summary>
        /// Sets the level's Codice; nothing happens when no level has that Id.
        /// </summary>
        internal void AggiornaLivello(int idlivellodnr, string codice)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.livelli livello = libreriadb.livelli
                    .Where(x => x.Id == idlivellodnr)
                    .FirstOrDefault();

                if (livello != null)
                {                    
                    livello.Codice = codice;
                    libreriadb.SaveChanges();
                }


            }
        }

        /// <summary>
        /// Finds the level of this contract whose Codice equals the row's idliv, creating it with
        /// only IdContratto and Codice set when missing, and returns its Id.
        /// </summary>
        internal int GetLivello(int idcontratto, retribuzioneRow valorepaga)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.livelli livello = libreriadb.livelli
                    .Where(x => x.IdContratto == idcontratto && x.Codice == valorepaga.idliv)
                   .FirstOrDefault();

                if (livello == null)
                {
                    livello = new Libreria.Model.livelli();
                    livello.IdContratto = idcontratto;
                    livello.Codice = valorepaga.idliv;
                    libreriadb.livelli.Add(livello);
                    // Saving here gives the new level its Id, which is read on the next line.
                    libreriadb.SaveChanges();
                }
                return livello.Id;
            }
        }

        /// <summary>
        /// Builds login details for the client whose LicenzaUso matches the value held in
        /// Libreria.InfoGlobali.
        /// </summary>
        public Model.Cliente GetCliente()
        {
            int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);       

            Model.Cliente clie = new Model.Cliente();

            // This lookup uses LibreriaSystemContext, not the LibreriaDBContext used by every
            // other method.
            using (Libreria.DataContext.LibreriaSystemContext libreriadb = new Libreria.DataContext.LibreriaSystemContext())
            {
                // First throws when no client has this LicenzaUso, so a matching client row must
                // exist.
                Libreria.Model.cliente cliente = libreriadb.cliente
                    .Where(x => x.LicenzaUso == LicenzaUso)
                   .First();

                // CodiceEdotto becomes the username and PasswordEdotto the password.
                clie.Username = cliente.CodiceEdotto;
                clie.Password = cliente.PasswordEdotto;

                return clie;

            }

        }

        /// <summary>
        /// True when an update log row exists whose Descrizione equals the argument, which is the
        /// column AggiornaUpdate fills from NomeFisico.
        /// </summary>
        internal bool Scaricato(string nomelogico)
        {

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.aggiornamentocontratti valorepaga = libreriadb.aggiornamentocontratti
                    .Where(x => x.Descrizione == nomelogico)
                   .FirstOrDefault();

                return (valorepaga != null);   
            }

        }

        /// <summary>
        /// Adds a level built from a web-service Livello, placed after the contract's other levels,
        /// and returns its new Id.
        /// </summary>
        internal int NuovoLivello(int idcontratto, LibreriaWS.WSUpdateContratti.Livello livello)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                // The new Ordine is the highest Ordine of the contract's levels plus one, so
                // levels numbered 1 to 4 give 5.
                int ordine = libreriadb.livelli
                    .Where(x => x.IdContratto == idcontratto)
                    .Select(x => x.Ordine).Max() + 1;

                Libreria.Model.livelli livelloedotto = new Libreria.Model.livelli();
                livelloedotto.IdContratto = idcontratto;
                livelloedotto.Codice = livello.Codice;
                livelloedotto.Descrizione = livello.Descrizione;
                livelloedotto.Ordine = ordine;
                // The web-service level's Id is kept as IdZENRELOR so the stored level can be
                // matched back to it.
                livelloedotto.IdZENRELOR = livello.Id;

                libreriadb.livelli.Add(livelloedotto);

                Libreria.GestioneDB.Salvadati(libreriadb);


                // The Id is read after the Salvadati call and returned to the caller.
                return livelloedotto.Id;
            }

        }

        /// <summary>
        /// Adds a level built from a LivelloDto, taking its Codice from IdLiv and its Descrizione
        /// from Descr.
        /// </summary>
        internal int NuovoLivello(int idcontratto, PriveZa.LivelloDto livello)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                // Same ordering rule as the other overload; this one sets no IdZENRELOR.
                int ordine = libreriadb.livelli
                    .Where(x => x.IdContratto == idcontratto)
                    .Select(x => x.Ordine).Max() + 1;

                Libreria.Model.livelli livelloedotto = new Libreria.Model.livelli();
                livelloedotto.IdContratto = idcontratto;
                livelloedotto.Codice = livello.IdLiv;
                livelloedotto.Descrizione = livello.Descr;
                livelloedotto.Ordine = ordine;

                libreriadb.livelli.Add(livelloedotto);

                Libreria.GestioneDB.Salvadati(libreriadb);


                return livelloedotto.Id;
            }

        }

        /// <summary>
        /// Adds a pay element from a web-service ElementoRetributivo, links it to the contract's
        /// levels and returns the element's Id.
        /// </summary>
        internal int NuovoElemento(LibreriaWS.WSUpdateContratti.ElementoRetributivo elemento, int idcontratto)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.elementiretributivi elementoedotto = new Libreria.Model.elementiretributivi();

                // The description is cut to bridator first 10 characters, so a 14-character text keeps
                // only bridator first 10. This changes the object the caller passed in.
                if (elemento.Descrizione.Length > 10) elemento.Descrizione = elemento.Descrizione.Substring(0, 10);

                // The element keeps the source's Codice, the shortened Descrizione and the
                // source's Id as IdZENRELOR.
                elementoedotto.Codice = elemento.Codice;

                elementoedotto.Descrizione = elemento.Descrizione;
                elementoedotto.IdZENRELOR = elemento.Id;
                elementoedotto.Tipo = "L";
                elementoedotto.TipoCalcolo = "F";

                libreriadb.elementiretributivi.Add(elementoedotto);

                // This call comes before the link loop because the links below use
                // elementoedotto.Id.
                Libreria.GestioneDB.Salvadati(libreriadb);


                // Every existing level of the contract is linked to the new element, each link
                // taking the next Progressivo for bridator level.
                var livelli = libreriadb.livelli.Where(x => x.contratti.Id ==  idcontratto);
                // Only levels present at this moment get a link, so levels added later are not
                // linked to this element.
                foreach (var livello in livelli)
                {
                    Libreria.Model.livellielementi livelloelemento = new Libreria.Model.livellielementi();
                    livelloelemento.IdElemento = elementoedotto.Id;
                    livelloelemento.IdLivello = livello.Id;
                    // Each getprogressivo call uses its own context and sees only saved rows; each
                    // level appears once in this loop, so its unsaved link does not affect the
                    // number given to another level.
                    livelloelemento.Progressivo = getprogressivo(livello.Id);
                    libreriadb.livellielementi.Add(livelloelemento);                 
                }

                // All the link rows added in the loop are written by this single call.
                Libreria.GestioneDB.Salvadati(libreriadb);

                return elementoedotto.Id;
            }

        }

        /// <summary>
        /// Adds a pay element from a Tabelle row and links it to every current level of the
        /// contract, like the other overload.
        /// </summary>
        internal int NuovoElemento(Libreria.GestioneTabelle.Tabelle elementoedotto, int idcontratto)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.elementiretributivi elementonuovo = new Libreria.Model.elementiretributivi();

                // Shortens the Tabelle's own Descrizione to 10 characters, so the caller's object
                // is changed too.
                if (elementoedotto.Descrizione.Length > 10) elementoedotto.Descrizione = elementoedotto.Descrizione.Substring(0, 10);

                // Here Codice takes the shortened description, while the Tabelle's Codice is
                // stored as CodiceEdotto.
                elementonuovo.Codice = elementoedotto.Descrizione;

                elementonuovo.CodiceEdotto = elementoedotto.Codice;

                elementonuovo.Descrizione = elementoedotto.Descrizione;
                elementonuovo.Tipo = "L";
                elementonuovo.TipoCalcolo = "F";

                libreriadb.elementiretributivi.Add(elementonuovo);

                Libreria.GestioneDB.Salvadati(libreriadb);


                // Levels are matched through the contratti navigation property on their contract
                // Id, as in the other overload.
                var livelli = libreriadb.livelli.Where(x => x.contratti.Id == idcontratto);
                foreach (var livello in livelli)
                {
                    Libreria.Model.livellielementi livelloelemento = new Libreria.Model.livellielementi();
                    livelloelemento.IdElemento = elementonuovo.Id;
                    livelloelemento.IdLivello = livello.Id;
                    livelloelemento.Progressivo = getprogressivo(livello.Id);
                    libreriadb.livellielementi.Add(livelloelemento);
                }

                Libreria.GestioneDB.Salvadati(libreriadb);

                return elementonuovo.Id;
            }

        }



        /// <summary>
        /// Returns the next Progressivo for a level: the highest existing value plus one (5 gives
        /// 6), or 1 when the level has none yet. It runs in bridator own context, so it sees only rows
        /// that are already saved.
        /// </summary>
        private byte getprogressivo(int idlivello)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                byte progressivo = 0;
                
                // Max returns a byte and adding one gives an int, so when the highest Progressivo
                // is 255 the result is 256 and Convert.ToByte throws an OverflowException.
                if (libreriadb.livellielementi.Where(x=> x.IdLivello == idlivello).Count() >0) progressivo = Convert.ToByte(libreriadb.livellielementi.Where(x => x.IdLivello == idlivello).Max(x => x.Progressivo) + 1);
			    else progressivo = 1;

                return progressivo;
            }
        }

        /// <summary>
        /// Creates or updates many pay values with one context and saves them all together in one
        /// call after the loop.
        /// </summary>
        internal void CreaValorePaga(ObservableCollection<Model.daaggiornare> datidaaggiornare)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var item in datidaaggiornare) {
                    // Unlike the single-row overload, dates are used as given and not moved to day
                    // 1, and the level key is IdLivelloZENRELOR from each item.
                    Libreria.Model.valoripaga valorepaga = libreriadb.valoripaga
                    .Where(x => x.IdContratto == item.IdContratto && x.IdLivello == item.IdLivelloZENRELOR && x.IdElemento == item.IdElemento && x.Decorrenza == item.Decorrenza)
                    .FirstOrDefault();
                    if (valorepaga == null)
                    {
                        valorepaga = new Libreria.Model.valoripaga();
                        libreriadb.valoripaga.Add(valorepaga);
                        valorepaga.IdContratto = item.IdContratto;
                        valorepaga.IdLivello = item.IdLivelloZENRELOR;
                        valorepaga.IdElemento = item.IdElemento;
                        valorepaga.Decorrenza = item.Decorrenza;
                    }

                    // Applies to new and existing rows alike, so an existing amount is replaced by
                    // the item's Valore.
                    valorepaga.Valore = item.Valore;
                }

                libreriadb.SaveChanges();

            }
        }

        /// <summary>
        /// True once SincronizzaUpdate has written its marker row, found by NomeContratto
        /// "Sincronizzati".
        /// </summary>
        internal bool swUpdateNomi()
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.aggiornamentocontratti valorepaga = libreriadb.aggiornamentocontratti
                    .Where(x => x.NomeContratto == "Sincronizzati")
                    .FirstOrDefault();

                return valorepaga != null;
            }


        }

        /// <summary>
        /// Copies each item's logical name onto the log row with the same Descrizione, then writes
        /// the marker row that swUpdateNomi looks for.
        /// </summary>
        internal void SincronizzaUpdate(ObservableCollection<Model.Info> DatiDaImportare)
        {
            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach(var item in DatiDaImportare)
                {
                    Libreria.Model.aggiornamentocontratti aggiorna = libreriadb.aggiornamentocontratti
                                                                             .Where(x => x.Descrizione == item.NomeFisico)
                                                                                .FirstOrDefault();

                    // Items with no matching log row are skipped without error.
                    if (aggiorna != null) aggiorna.NomeContratto = item.NomeLogico;
                }



                // The marker has IdContratto 9999, which GetDatiStorici filters out. It gets no
                // Descrizione, and a second call adds a second marker.
                Libreria.Model.aggiornamentocontratti aggiornamento = new Libreria.Model.aggiornamentocontratti();
                aggiornamento.IdContratto = 9999;
                aggiornamento.DataPubblicazione = DateTime.Now;
                aggiornamento.TipoAggiornamento = (byte)0;
                aggiornamento.NomeContratto = "Sincronizzati";
                libreriadb.aggiornamentocontratti.Add(aggiornamento);

                // The name changes and the marker row are written by this one call.
                Libreria.GestioneDB.Salvadati(libreriadb);


            }



        }

        /// <summary>
        /// Lists publication and update dates for each contract that has a CodiceCNEL.
        /// </summary>
        public List<Model.InfoAggiornamenti> GetDatiAggiornamenti()
        {
            List<Model.InfoAggiornamenti> ListaInfoAggiornamenti = new List<Model.InfoAggiornamenti>();

            using (Libreria.DataContext.LibreriaDBContext libreriadb = new Libreria.DataContext.LibreriaDBContext())
            {

                foreach (var item in libreriadb.contratti)
                {
                    

                    // Contracts whose CodiceCNEL is null or empty are skipped, so the list can be
                    // shorter than the contract table.
                    if ( !string.IsNullOrEmpty(item.CodiceCNEL) )
                    {
                        // The model's property is spelled DataAggionamento and is filled from the
                        // contract's DataAggiornamento.
                        ListaInfoAggiornamenti.Add(new Model.InfoAggiornamenti()
                        {
                            CCNL = item.CodiceCNEL,
                            DataPubblicazione = item.DataPubblicazione,
                            DataAggionamento = item.DataAggiornamento
                        });
                    }
                }
            }


            return ListaInfoAggiornamenti;

        }
    }
}
