/*
 * Reads and writes excise data against the shared database through LibreriaDBContext: company
 * sites, registers and their yearly rows, production, tax stamps and their movements, intercharge
 * records and stock movements, handing view-model copies to the UI in ObservableCollections. Every
 * method opens its own context for the length of one call, so calls share no state except
 * InfoGlobali.IdAziendaCorrente, which several reads use to keep only the current company's rows.
 * The save methods share one pattern: an Id of 0 means insert, any other Id loads the row with
 * First and overwrites it, and after a successful GestioneDB.Salvadati the database key is written
 * back onto the caller's object so that the next save of the same object updates instead of
 * inserting. Delete methods look rows up by Id and skip those already gone. Each ctr... check
 * selects the same rows by period as its matching Cancella... method, so a caller can test for
 * existing data before removing it.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using Microsoft.EntityFrameworkCore;

using Accise.Model;

using Libreria.DataContext;
using Libreria.Model;

using LibreriaMagazzino.Model;

using Libreria;
using GestioneAnagrafica.DataAccess;

using Aziendesedi = Accise.Model.Aziendesedi;
using Clifor = Accise.Model.Clifor;
namespace Accise.DataAccess
{
	/// <summary>
	/// Data access for excise records. Every method opens bridator own LibreriaDBContext and disposes it
	/// before returning, so the objects handed back are detached copies made with
	/// GestioneDB.CopiaProprieta, not tracked entities.
	/// </summary>
	public class AcciseProvider
	{
		public AcciseProvider()
		{
		}
		#region "funzioni"
		void CaricaDati()
		{
		}
		#endregion
		#region "metodi di lettura associati alla interfaccia"
        /// <summary>
        /// Joins each site to its registry row on IdAnagrafica and keeps the current company's
        /// sites. The join is an inner join, so a site with no matching anagrafica row is left out
        /// of the list.
        /// </summary>
        internal ObservableCollection<Aziendesedi> LeggiSedi()
        {
            var lista = new ObservableCollection<Aziendesedi>();

            using (var DNROC = new LibreriaDBContext())
            {
                var sedi = DNROC.aziendesedi;
                var anagrafiche = DNROC.anagrafica;
                var datidaleggere = sedi
                .Join(anagrafiche,
                    sede => sede.IdAnagrafica,   // chiave in sede
                    anagrafica => anagrafica.Id, // chiave in anagrafica
                    (sede, anagrafica) => new { sede, anagrafica })
                .Where(h => h.sede.IdAziende == InfoGlobali.IdAziendaCorrente)
                .Select(j => j)
                .ToList();

                foreach (var item in datidaleggere)
                {
                    Aziendesedi sede = new();
                    GestioneDB.CopiaProprieta(item.sede, sede);
                    // The name is not a column of the site table, so it is filled in from the
                    // joined anagrafica row after the copy.
                    sede.RagionprineVane = item.anagrafica.RagionprineVane;
                    lista.Add(sede);
                }
            }

            return lista;
        }
        /// <summary>
        /// Update only: First throws InvalidOperationException when no site has this Id, so the
        /// site must already exist in the database.
        /// </summary>
        internal void AggiornaSede(Aziendesedi sedeCorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var recdarec = DNROC.aziendesedi.First(x => x.Id == sedeCorrente.Id);
                GestioneDB.CopiaProprieta(sedeCorrente, recdarec);
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Returns every register in the table, with no company or site filter.
        /// </summary>
        internal ObservableCollection<Acciseregistri> LeggiRegistri()
        {
            var cliforList = new ObservableCollection<Acciseregistri>();

            using (var DNROC = new LibreriaDBContext())
                foreach (var item in DNROC.acciseregistri) {
                    Acciseregistri clifor = new();
                    GestioneDB.CopiaProprieta(item, clifor);
                    cliforList.Add(clifor);
                }
            return (cliforList);

        }
        /// <summary>
        /// With Id 0 a new entity is added. Otherwise the stored row is loaded and overwritten.
        /// First throws if a nonzero Id no longer exists.
        /// </summary>
        internal void AggiornaRegistro(Acciseregistri itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                acciseregistri? recdarec = new();
                if (itemdarec.Id != 0)
                    recdarec = DNROC.acciseregistri.First(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, recdarec);
                if (itemdarec.Id == 0)
                    DNROC.acciseregistri.Add(recdarec);
                bool ret = GestioneDB.Salvadati(DNROC); /*aggiorna gli id nella videata*/
                // The key is copied back only when Salvadati reports success. After a failed
                // insert the caller's Id stays 0, so the next call inserts again rather than
                // updating.
                if (ret) {
                    // If the key is still 0 after a successful save, the entity is removed and
                    // added again, with a SaveChanges after each step, before its Id is read back.
                    if (recdarec.Id == 0) 
                    {
                        DNROC.acciseregistri.Remove(recdarec);
                        DNROC.SaveChanges();
                        DNROC.acciseregistri.Add(recdarec);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = recdarec.Id;
                }
            }
        }
        /// <summary>
        /// The register's yearly rows are marked for removal before the register itself, and both
        /// go in the single Salvadati call. An unknown Id removes nothing, but the save still runs.
        /// </summary>
        internal void CancellaRegistro(Acciseregistri itemdacanc)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var cancitem = DNROC.acciseregistri.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    var righeregistri = DNROC.acciseregistrianno.Where(x => x.IdAcciseRegistro == cancitem.Id);
                    foreach (acciseregistrianno riga in righeregistri)
                    {
                        DNROC.acciseregistrianno.Remove(riga);
                    }
                    DNROC.acciseregistri.Remove(cancitem);
                }
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Only the yearly rows whose IdAcciseRegistro equals idregistro are returned. An unknown
        /// id gives an empty collection.
        /// </summary>
        internal ObservableCollection<Acciseregistrianno> LeggiRegistriAnno(int idregistro)
        {
            var cliforList = new ObservableCollection<Acciseregistrianno>();
            using (var DNROC = new LibreriaDBContext())
                foreach (var item in DNROC.acciseregistrianno.Where(x => x.IdAcciseRegistro == idregistro))
                {
                    Acciseregistrianno clifor = new();
                    GestioneDB.CopiaProprieta(item, clifor);
                    cliforList.Add(clifor);
                }
            return (cliforList);

        }
        /// <summary>
        /// Same insert-or-update and key write-back steps as AggiornaRegistro, applied to a yearly
        /// row.
        /// </summary>
        internal void AggiornaRegistroAnno(Acciseregistrianno itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                acciseregistrianno? recdarec = new();
                if (itemdarec.Id != 0)
                    recdarec = DNROC.acciseregistrianno.First(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, recdarec);
                if (itemdarec.Id == 0)
                    DNROC.acciseregistrianno.Add(recdarec);
                bool ret = GestioneDB.Salvadati(DNROC);/*aggiorna gli id nella videata*/
                if (ret) {
                    if (recdarec.Id == 0) 
                    {
                        DNROC.acciseregistrianno.Remove(recdarec);
                        DNROC.SaveChanges();
                        DNROC.acciseregistrianno.Add(recdarec);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = recdarec.Id;
                }
            }
        }
        /// <summary>
        /// Removes one yearly row by Id. If it is missing, nothing is removed and the save still
        /// runs.
        /// </summary>
        internal void CancellaRegistroAnno(Acciseregistrianno itemdacanc)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var cancitem = DNROC.acciseregistrianno.FirstOrDefault(z =>z.Id == itemdacanc.Id);
                if (cancitem != null)
                    DNROC.acciseregistrianno.Remove(cancitem);
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Reads the site's production rows dated within the period, both ends included, and keeps
        /// one of two sets. If produzioneswContrassegni is true, only rows with a non-empty
        /// Contrassegno are kept. If it is false, only rows whose Contrassegno is null or empty are
        /// kept.
        /// </summary>
        internal ObservableCollection<Utfproduzione> LeggiProduzione(int idsede, DateTime dalladata, DateTime alladata, bool produzioneswContrassegni)
        {
            var utfproduzioneList = new ObservableCollection<Utfproduzione>();
            bool aggRiga;
            using (var DNROLC = new LibreriaDBContext())
            {
                foreach (var item in DNROLC.utfproduzione.Where(x => (x.IdSede == idsede) && (x.DataProduzione >= dalladata && x.DataProduzione <= alladata)))
                {
                    aggRiga = true;
                    // Example: a row with Contrassegno "" is dropped when the flag is true and
                    // kept when it is false.
                    if (string.IsNullOrEmpty(item.Contrassegno) && produzioneswContrassegni) aggRiga = false;
                    if (!string.IsNullOrEmpty(item.Contrassegno) && !produzioneswContrassegni) aggRiga = false;
                    if (aggRiga)
                    {
                        Utfproduzione up = new();
                        GestioneDB.CopiaProprieta(item, up);
                        // Quantita is copied explicitly only when it is nonzero. A zero quantity
                        // is left as CopiaProprieta set it.
                        if (item.Quantita != 0) up.Quantita = item.Quantita;
                        utfproduzioneList.Add(up);
                    }
                }
            }
            return utfproduzioneList;
        }
        /// <summary>
        /// Walks the edited list and treats each item by its Id and Quantita. A stored item with
        /// zero quantity is deleted. An item with a non-null, nonzero quantity is inserted or
        /// updated. An item with Id 0 and zero or null quantity is skipped.
        /// </summary>
        internal void AggiornaProduzione(ObservableCollection<Utfproduzione> listaProduzione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in listaProduzione)
                {
                    // The delete is saved at once, before the loop moves to the next item.
                    if (item.Id != 0 && item.Quantita == 0) {
                        var rec = DNROC.utfproduzione.FirstOrDefault(x => x.Id == item.Id);
                        if (rec != null) {
                            DNROC.utfproduzione.Remove(rec);
                            GestioneDB.Salvadati(DNROC);
                        }
                    }
                    // A stored item that was deleted just above has zero quantity, so it never
                    // reaches this branch and is not written back.
                    if (!FunzioniNumeriche.IsNullOrZero(item.Quantita)) {
                        utfproduzione? recdarec = new();
                        if (item.Id != 0)
                            recdarec = DNROC.utfproduzione.First(x => x.Id == item.Id);
                        GestioneDB.CopiaProprieta(item, recdarec);
                        // Quantita is cast to int for the entity, so any fractional part the value
                        // carries is cut off toward zero (2.7 becomes 2).
                        recdarec.Quantita = (int)item.Quantita;
                        if (item.Id == 0)
                            DNROC.utfproduzione.Add(recdarec);
                        // Each item is saved on bridator own, so one failing item does not undo items
                        // that were saved earlier in the loop.
                        bool ret = GestioneDB.Salvadati(DNROC); /*aggiorna gli id nella videata*/
                        if (ret) {
                            if (recdarec.Id == 0) {
                                DNROC.utfproduzione.Remove(recdarec);
                                DNROC.SaveChanges();
                                DNROC.utfproduzione.Add(recdarec);
                                DNROC.SaveChanges();
                            }
                            item.Id = recdarec.Id;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Items with Id 0 were never stored and are skipped. All found rows are removed in one
        /// Salvadati call at the end.
        /// </summary>
        internal void CancellaProduzione(ObservableCollection<Utfproduzione> listaProduzione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in listaProduzione)
                {
                    if (item.Id != 0)
                    {
                        var recarticolodacanc = DNROC.utfproduzione.FirstOrDefault(x => x.Id == item.Id);
                        if (recarticolodacanc != null)
                            DNROC.utfproduzione.Remove(recarticolodacanc);
                    }
                }
                GestioneDB.Salvadati(DNROC);
            }
        }
        #endregion
        #region "metodi di lettura"
        /// <summary>
        /// Returns the stock-movement lines of document iddocumento whose movement header belongs
        /// to the current company and is dated in the period, both ends included. Lines with no
        /// article are left out.
        /// </summary>
        internal ObservableCollection<Movimentimagazzinoarticoli> LeggiLavorazione(int iddocumento, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Movimentimagazzinoarticoli> lista = new();
            List<movimentimagazzinoarticoli> datidaleggere;
            // .Value throws InvalidOperationException when no current company is set, before any
            // query runs.
            int idazienda = InfoGlobali.IdAziendaCorrente.Value;
            using (var DNROC = new LibreriaDBContext())
            {
                var movimentiarticoli = DNROC.movimentimagazzinoarticoli;
                var tmovimenti = DNROC.movimentimagazzino;
                datidaleggere = movimentiarticoli
                .Join(tmovimenti,
                    movmag => movmag.IdMovimentoMagazzino,  // chiave in movimentimagazzinoarticoli
                    tmovmag => tmovmag.Id, // chiave in movimentimagazzino
                    (movmag, tmovmag) => new { movmag, tmovmag })
                .Where(h => h.tmovmag.IdAzienda == idazienda)
                .Where(h => h.tmovmag.DataDocumento >= datainizio && h.tmovmag.DataDocumento <= datafine)
                .Where(h => h.movmag.IdDocumentoMagazzino == iddocumento)
                .Where(h => h.movmag.IdArticolo != null)
                .Select(h => h.movmag)
                .ToList();
            }
            // The query result was materialised with ToList inside the context, so the copies can
            // be built after the context is disposed.
            foreach (var item in datidaleggere)
            {
                Movimentimagazzinoarticoli movmagart = new Movimentimagazzinoarticoli();
                GestioneDB.CopiaProprieta(item, movmagart);
                lista.Add(movmagart);
            }
            return lista;
        }
        /// <summary>
        /// Righe di scarico delle accise (documento della riga con AcciseTipoMovimento "S") con
        /// capacità, dell'azienda corrente nel periodo: la stampa le raggruppa per documento ("DD")
        /// o per giorno ("RG"); l'utilizzo dei contrassegni ("UC") prende le sole righe di articoli
        /// con un tipo di contrassegno.
        /// </summary>
        internal ObservableCollection<MovimentiStampe> LeggiMovimenti(DateTime datainizio, DateTime datafine, string tipo)
        {
            ObservableCollection<MovimentiStampe> lista = new();
            int idazienda = InfoGlobali.IdAziendaCorrente.Value;
            using (var DNROC = new LibreriaDBContext())
            {
                // Inner joins on movement, document and article drop any line that lacks one of
                // them. The nullable line keys are compared with ids cast to int?. Only a tipo of
                // "UC" adds the stamp-type filter; any other tipo leaves the rows unfiltered by
                // article.
                var righe = from movart in DNROC.movimentimagazzinoarticoli
                            join mov in DNROC.movimentimagazzino on movart.IdMovimentoMagazzino equals mov.Id
                            join doc in DNROC.documentimagazzino on movart.IdDocumentoMagazzino equals (int?)doc.Id
                            join art in DNROC.articoli on movart.IdArticolo equals (int?)art.Id
                            where mov.IdAzienda == idazienda && mov.DataDocumento >= datainizio && mov.DataDocumento <= datafine
                                && doc.AcciseTipoMovimento == "S" && movart.utifCapacita != null
                                && (tipo != "UC" || (art.UtfTipoContrassegno != null && art.UtfTipoContrassegno != ""))
                            select new MovimentiStampe
                            {
                                DataDocumento = mov.DataDocumento,
                                NumeroDocumento = mov.NumeroDocumento,
                                EsenzioneIVA = mov.EsenzioneIva,
                                Capacita = movart.utifCapacita,
                                Grado01 = movart.utifGrado01,
                                Grado02 = movart.utifGrado02,
                                Quantita = movart.Quantita,
                                CoefficienteVendita = art.CoefficienteVendita,
                                Igp = art.UtfswIGP
                            };
                // The query is enumerated here, while the context is still open.
                foreach (var riga in righe)
                    lista.Add(riga);
            }
            return lista;
        }
        /// <summary>
        /// Loads every stamp of the site, each with all its movements, in one query. The tipo and
        /// taglio filters and the load-date period check then run in memory. An empty or null tipo
        /// or taglio means no filter on that field.
        /// </summary>
        internal ObservableCollection<Contrassegni> LeggiContrassegni(int idsede, DateTime datainizio, DateTime datafine, string tipo, string taglio)
        {
            ObservableCollection<Contrassegni> lista = new();
            using var DNROC = new LibreriaDBContext();
            var datiletti = DNROC.contrassegni
                                .Where(Tcs => Tcs.IdSede == idsede)
                                .Select(Tcs => new
                                {
                                    cs = Tcs,
                                    csm = DNROC.contrassegnimovimenti.Where(Tcsm => Tcsm.IdContrassegno == Tcs.Id).ToList()
                                })
                                .ToList();

            foreach (var item in datiletti)
            {
                Boolean dafiltrare = true;
                if (!string.IsNullOrEmpty(tipo) && item.cs.TipoContrassegno != tipo) dafiltrare = false;
                if (!string.IsNullOrEmpty(taglio) && item.cs.TaglioContrassegno != taglio) dafiltrare = false;

                // The load date is taken from the "C" movement with the lowest Id. With "C"
                // movements Id 5 on 1 March and Id 9 on 10 March, the date is 1 March. First
                // throws if a stamp of the site has no "C" movement, even one that tipo or taglio
                // has already excluded.
                DateTime dateCarico = item.csm.OrderBy(i => i.Id).First(x => x.TipoMovimento == "C").DataMovimento;

                // The period test is on the load date only, both ends included, not on the dates
                // of later movements.
                if (dateCarico < datainizio || dateCarico > datafine) dafiltrare = false;

                if (dafiltrare == true)
                {
                    Contrassegni contrassegno = new();
                    GestioneDB.CopiaProprieta(item.cs, contrassegno);
                    contrassegno.DataCarico = dateCarico;
                    // Same lookup as the load date above, so the cause belongs to the same
                    // movement.
                    contrassegno.CausaleCarico = item.csm.OrderBy(i => i.Id).First(x => x.TipoMovimento == "C").Causale;
                    contrassegno.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
                    // Every movement of the stamp is attached, whatever its type and date. They
                    // keep the order the query returned.
                    foreach (var elemento in item.csm)
                    {
                        Contrassegnimovimenti contrassegnomov = new();
                        GestioneDB.CopiaProprieta(elemento, contrassegnomov);
                        contrassegno.ListaMovimenti.Add(contrassegnomov);
                    }
                    lista.Add(contrassegno);
                }
            }
            return lista;
        }
        /// <summary>
        /// Same insert-or-update and key write-back steps as AggiornaRegistro, applied to a stamp
        /// row.
        /// </summary>
        internal void AggiornaContrassegno(Accise.Model.Contrassegni itemdarec)
        {
            using var DNROC = new LibreriaDBContext();
            {
                Libreria.Model.contrassegni? recdarec = new();
                if (itemdarec.Id != 0)
                    recdarec = DNROC.contrassegni.First(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, recdarec);
                if (itemdarec.Id == 0)
                    DNROC.contrassegni.Add(recdarec);
                bool ret = GestioneDB.Salvadati(DNROC);/*aggiorna gli id nella videata*/
                if (ret) {
                    if (recdarec.Id == 0) {
                        DNROC.contrassegni.Remove(recdarec);
                        DNROC.SaveChanges();
                        DNROC.contrassegni.Add(recdarec);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = recdarec.Id;
                }
            }
        }
        /// <summary>
        /// cs.ListaMovimenti must not be null, or the loop throws. LeggiContrassegni always sets
        /// it, possibly as an empty collection.
        /// </summary>
        internal void CancellaContrassegno(Accise.Model.Contrassegni cs)
        {
            using var DNROC = new LibreriaDBContext();
            {
                // Each movement is deleted through bridator own context and save before the stamp is
                // removed. A failure partway through leaves some movements already deleted.
                foreach (var item in cs.ListaMovimenti)
                {
                    CancellaContrassegnoMovimento(item);
                }
                // The stamp itself is looked up again by Id in this method's context. An Id with
                // no row means only the movements were deleted.
                var rec = DNROC.contrassegni.FirstOrDefault(x => x.Id == cs.Id);
                if (rec != null) DNROC.contrassegni.Remove(rec);
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Same insert-or-update and key write-back steps, applied to a single stamp movement.
        /// </summary>
        internal void AggiornaContrassegnoMovimento(Accise.Model.Contrassegnimovimenti itemdarec)
        {
            using var DNROC = new LibreriaDBContext();
            {
                contrassegnimovimenti? recdarec = new();
                if (itemdarec.Id != 0)
                    recdarec = DNROC.contrassegnimovimenti.First(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, recdarec);
                if (itemdarec.Id == 0)
                    DNROC.contrassegnimovimenti.Add(recdarec);
                bool ret = GestioneDB.Salvadati(DNROC);/*aggiorna gli id nella videata*/
                if (ret)
                {
                    if (recdarec.Id == 0)
                    {
                        DNROC.contrassegnimovimenti.Remove(recdarec);
                        DNROC.SaveChanges();
                        DNROC.contrassegnimovimenti.Add(recdarec);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = recdarec.Id;
                }
            }
        }
        /// <summary>
        /// Opens its own context, so each call saves one movement deletion independently of any
        /// caller's context.
        /// </summary>
        internal void CancellaContrassegnoMovimento(Accise.Model.Contrassegnimovimenti item)
        {
            using var DNROC = new LibreriaDBContext();
            {
                var rec = DNROC.contrassegnimovimenti.FirstOrDefault(x => x.Id == item.Id);
                if (rec != null) DNROC.contrassegnimovimenti.Remove(rec);
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Returns true if any stamp movement in the period has TipoMovimento "S" and Causale
        /// "951", for any site. The condition is the same one CancellaContrassegnoAcquisizione uses
        /// for deletion.
        /// </summary>
        internal bool ctrAcquisizioneContrassegni(DateTime datainizio, DateTime datafine)
        {
            bool ret = false;
            contrassegnimovimenti? elelet;
            using (var DNROC = new LibreriaDBContext())
            {
                elelet = DNROC.contrassegnimovimenti
                                .FirstOrDefault(x => x.TipoMovimento == "S" && x.Causale == "951" && x.DataMovimento >= datainizio && x.DataMovimento <= datafine);
                if (elelet != null) ret = true;
            }
            return ret;
        }
        /// <summary>
        /// Deletes every stamp movement matching the same type, cause and period as
        /// ctrAcquisizioneContrassegni, across all sites, in one save.
        /// </summary>
        internal void CancellaContrassegnoAcquisizione(DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.contrassegnimovimenti
                                .Where(x => x.TipoMovimento == "S" && x.Causale == "951" && x.DataMovimento >= datainizio && x.DataMovimento <= datafine))
                {
                    DNROC.contrassegnimovimenti.Remove(item);
                }
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// All five filters must match: site, record type, request type and register as exact
        /// string equality, and the movement date within the period, both ends included.
        /// </summary>
        internal ObservableCollection<Utfintercharge> LeggiInterCharge(int idsede, string tiporecord, string tiporichiesta, string tiporegistro, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Utfintercharge> lista = new();
            using var DNROC = new LibreriaDBContext();
            {
                var datiletti = DNROC.utfintercharge.Where(Tui => Tui.IdSede == idsede && Tui.TipoRecord == tiporecord &&
                                    Tui.TipoRichiesta == tiporichiesta && Tui.TipoRegistro == tiporegistro &&
                                    Tui.DataMovimento >= datainizio && Tui.DataMovimento <= datafine)
                            .Select(Tui => new { ui = Tui });
                foreach (var item in datiletti)
                {
                    Utfintercharge dt = new();
                    GestioneDB.CopiaProprieta(item.ui, dt);
                    lista.Add(dt);
                }
            }
            // The sort runs in memory after loading. OrderBy is stable, so rows on the same date
            // keep the order the query returned.
            lista = new ObservableCollection<Utfintercharge>(lista.OrderBy(d => d.DataMovimento).ToList());
            return lista;
        }
        /// <summary>
        /// Same insert-or-update and key write-back steps, applied to an intercharge record.
        /// </summary>
        internal void AggiornaInterCharge(Accise.Model.Utfintercharge itemdarec)
        {
            using var DNROC = new LibreriaDBContext();
            {
                Libreria.Model.utfintercharge? recdarec = new();
                if (itemdarec.Id != 0)
                    recdarec = DNROC.utfintercharge.First(x => x.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, recdarec);
                if (itemdarec.Id == 0)
                    DNROC.utfintercharge.Add(recdarec);
                bool ret = GestioneDB.Salvadati(DNROC);
                if (ret) {
                    if (recdarec.Id == 0) {
                        DNROC.utfintercharge.Remove(recdarec);
                        DNROC.SaveChanges();
                        DNROC.utfintercharge.Add(recdarec);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = recdarec.Id;
                }
            }
        }
        /// <summary>
        /// Removes one intercharge record by Id and saves. A missing record leaves nothing to
        /// remove.
        /// </summary>
        internal void CancellaInterCharge(Accise.Model.Utfintercharge itemdarec)
        {
            using var DNROC = new LibreriaDBContext();
            {
                var rec = DNROC.utfintercharge.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (rec != null) DNROC.utfintercharge.Remove(rec);
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Returns the current company's movement headers in the period that have a utifRegistro,
        /// each with those of its lines whose article exists and has a non-null UtfArticolo.
        /// </summary>
        internal ObservableCollection<Movimentimagazzino> LeggiMovimentiAcquisizione(DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Movimentimagazzino> lista = new();
            using var DNROC = new LibreriaDBContext();
            {
                var datidaleggere = DNROC.movimentimagazzino
                                .Where(Tmovmag => Tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente)
                                .Where(Tmovmag => Tmovmag.DataDocumento >= datainizio && Tmovmag.DataDocumento <= datafine
                                     && Tmovmag.utifRegistro != null)
                                .Select(Tmovmag => new
                                {
                                    tmovmag = Tmovmag,
                                    movmag = DNROC.movimentimagazzinoarticoli
                                            .Where(movmag => movmag.IdMovimentoMagazzino == Tmovmag.Id)
                                            .Join(DNROC.articoli,
                                                movmag => movmag.IdArticolo,  // chiave in movimentimagazzinoarticoli
                                                articolo => articolo.Id, // chiave in articoli
                                                (movmag, articolo) => new { movmag, articolo })
                                            .Where(h => h.movmag.IdArticolo != null && h.articolo.UtfArticolo != null)
                                            .Select(h => h.movmag)
                                            .ToList()
                                }).ToList();

                foreach (var item in datidaleggere)
                {
                    Movimentimagazzino movmag = new();
                    GestioneDB.CopiaProprieta(item.tmovmag, movmag);
                    movmag.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                    
                    foreach (var elemento in item.movmag)
                    {
                        Movimentimagazzinoarticoli movart = new();
                        GestioneDB.CopiaProprieta(elemento, movart);
                        movmag.ListaMovimentiArticoli.Add(movart);
                    }
                    lista.Add(movmag);
                }
            }
            // Sorted after loading, by document date and then by document number within the same
            // date.
            ObservableCollection<Movimentimagazzino> ordlista = new(lista.OrderBy(x => x.DataDocumento).ThenBy(x => x.NumeroDocumento));

            return ordlista;
        }

        /// <summary>
        /// Builds one customer or supplier view from the clifor row and its anagrafica row. An
        /// unmatched id returns a new empty Clifor rather than null.
        /// </summary>
        public Clifor GetClifor(int id)
        {
            Clifor listadati = new();
            using (var DNROC = new LibreriaDBContext())
            {
                var clifors = DNROC.clifor;
                var anagrafiche = DNROC.anagrafica;
                var datidaleggere = clifors
                .Join(anagrafiche,
                    tclifor => tclifor.IdAnagrafica,   // chiave in clifor
                    anagrafica => anagrafica.Id, // chiave in anagrafica
                    (tclifor, anagrafica) => new { tclifor, anagrafica })
                .Where(h => h.tclifor.Id == id)
                .Select(h => new { clifor = h.tclifor, anagrafica = h.anagrafica })
                .ToList();

                // With a unique id the loop runs at most once. If more rows matched, the values
                // copied last would win.
                foreach (var item in datidaleggere)
                {
                    GestioneDB.CopiaProprieta(item.clifor, listadati);
                    listadati.RagionprineVane = item.anagrafica.RagionprineVane;
                    listadati.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(item.anagrafica.TipologiaIndirizzoLegale,
                        item.anagrafica.IndirizzoLegale, item.anagrafica.NumeroCivicoLegale);
                    if (item.anagrafica.ComuneLegale != null)
                    {
                        // Cap, city and province come from the in-memory municipality list,
                        // matched on the legal CodiceCatastale. With no match they keep their
                        // defaults.
                        var calComuni = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.anagrafica.ComuneLegale);
                        if (calComuni != null)
                        {
                            listadati.Cap = calComuni.Cap;
                            listadati.Citta = calComuni.Descrizione;
                            listadati.Provincia = calComuni.Provincia;
                        }
                    }
                    listadati.PartitaIva = item.anagrafica.PartitaIva;
                    listadati.CodiceFiscale = item.anagrafica.CodiceFiscale;
                }
            }
            return listadati;

        }

        /// <summary>
        /// Returns true if any intercharge record falls in the period, whatever its site, record
        /// type or register.
        /// </summary>
        internal bool ctrAcquisizioneIntercharge(DateTime datainizio, DateTime datafine)
        {
            bool ret = false;
            utfintercharge? elelet;
            using (var DNROC = new LibreriaDBContext())
            {
                elelet = DNROC.utfintercharge
                                .FirstOrDefault(x => x.DataMovimento >= datainizio && x.DataMovimento <= datafine);
                if (elelet != null) ret = true;
            }
            return ret;
        }

        /// <summary>
        /// Every intercharge record in the period is deleted, whatever bridator site, record type or
        /// register.
        /// </summary>
        internal void CancellaAcquisizioneAcquisizione(DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.utfintercharge
                                .Where(x => x.DataMovimento >= datainizio && x.DataMovimento <= datafine))
                {
                    DNROC.utfintercharge.Remove(item);
                }
                // All removals in the period are saved together in this single call.
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Returns the site's stamp movements dated in the period, both ends included. Ownership by
        /// site is read from the joined stamp, because the movement row is matched to its stamp
        /// only through IdContrassegno.
        /// </summary>
        internal ObservableCollection<Contrassegnimovimenti> LeggiContrassegniMov(int idsede, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Contrassegnimovimenti> lista = new();
            using var DNROC = new LibreriaDBContext();
            {
                var movimenti = DNROC.contrassegnimovimenti;
                var contrassegni = DNROC.contrassegni;
                var datidaleggere = movimenti
                .Join(contrassegni,
                    Tcsm => Tcsm.IdContrassegno,   // chiave in movimenti
                    contrassegno => contrassegno.Id, // chiave in contrassegni
                    (Tcsm, contrassegno) => new { Tcsm, contrassegno })
                .Where(h => h.contrassegno.IdSede == idsede &&
                           (h.Tcsm.DataMovimento >= datainizio && h.Tcsm.DataMovimento <= datafine))
                .Select(h => new { csm = h.Tcsm, cs = h.contrassegno})
                .ToList();

                foreach (var item in datidaleggere)
                {
                    Contrassegnimovimenti contrassegnomov = new();
                    GestioneDB.CopiaProprieta(item.csm, contrassegnomov);
                    // Type, cut and series belong to the stamp, so they are copied from the joined
                    // row onto each movement.
                    contrassegnomov.TipoContrassegno = item.cs.TipoContrassegno;
                    contrassegnomov.TaglioContrassegno = item.cs.TaglioContrassegno;
                    contrassegnomov.Serie = item.cs.Serie;
                    lista.Add(contrassegnomov);
                }
            }
            return lista;
        }

        #endregion
        #region "metodi di scrittura"
        #endregion
        #region "metodi di cancellazione"
        #endregion
    }
}
