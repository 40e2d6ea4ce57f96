/*
 * Reads and writes the datife header rows, their datifedocumenti documents, their
 * datiferighimovimenti lines and movimentimagazzinoesistenza rows, and answers a few small lookups
 * for accounts, price lists and supplier article codes. Each method opens its own
 * LibreriaDBContext and disposes it before returning, so no tracked entity outlives a call. The
 * save methods share one pattern: load the row when the caller's Id is non-zero or start a new
 * one, copy the caller's values onto it with GestioneDB.CopiaProprieta, add it if new, save
 * through GestioneDB.Salvadati, and on success write the stored Id back into the caller's object.
 * Documents link to a header through IdDatiFE, and lines link to a document through
 * IdDatiFeDocumenti, so a new parent's Id is only known to the caller after its save returns.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using MovimentiMagazzino.Model;
using System.Windows;
using Microsoft.EntityFrameworkCore;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {


        /// <summary>
        /// Inserts or updates one datife row from itemdarec; when the save succeeds, itemdarec.Id
        /// holds the row's key, so a caller passing Id 0 gets the new key back.
        /// </summary>
        public void AggiornaDatiFe(Datife itemdarec)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                datife Tdatife = new datife();

                // A non-zero Id must already exist: First throws InvalidOperationException when no
                // row matches, so nothing is saved for an unknown Id.
                if (itemdarec.Id != 0)
                {
                    Tdatife = DBContext.datife.First(x => x.Id == itemdarec.Id);
                }

                GestioneDB.CopiaProprieta(itemdarec, Tdatife); ;

                // Only new rows are added; a loaded row is already tracked by this context, so the
                // copied values are saved as an update.
                if (itemdarec.Id == 0)
                {
                    DBContext.datife.Add(Tdatife);
                }
                // Nothing after this runs unless Salvadati reports success, so on failure
                // itemdarec.Id keeps its old value, for example 0 for a new row.
                bool rit = GestioneDB.Salvadati(DBContext);
                if (rit)
                {
                    // If the entity still shows Id 0 after a successful save, the row stored with
                    // key 0 is deleted and the entity inserted again with two direct SaveChanges
                    // calls; the Id it holds after that second insert is the one copied back.
                    if (Tdatife.Id == 0)
                    {
                        DBContext.datife.Remove(Tdatife);
                        DBContext.SaveChanges();
                        DBContext.datife.Add(Tdatife);
                        DBContext.SaveChanges();
                    }
                    itemdarec.Id = Tdatife.Id;
                }
            }
        }
        /// <summary>
        /// Loads one datife with bridator documents and each document's lines. When no row has that Id,
        /// an empty Datife with no document list is returned.
        /// </summary>
        public Datife GetDatiFe(int iddatife)
        {
            Datife datife = new Datife();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // A single query projects the header together with its documents, and each
                // document together with its lines, so the whole tree is read within this one
                // context.
                var docs = (from Tfe in DNROC.datife
                            where Tfe.Id == iddatife
                            select new
                            {
                                fe = Tfe,
                                documenti = (from Tdoc in DNROC.datifedocumenti
                                             where Tdoc.IdDatiFE == Tfe.Id
                                             select new
                                             {
                                                 documento = Tdoc,
                                                 righi = (from Trighi in DNROC.datiferighimovimenti
                                                          where Trighi.IdDatiFeDocumenti == Tdoc.Id
                                                          select Trighi).ToList()
                                             }).ToList()
                            }).ToList();
                foreach (var item in docs)
                {
                    Libreria.GestioneDB.CopiaProprieta(item.fe, datife);
                    // The list is created only when a header matched, which is why an unknown Id
                    // leaves ListaDocumenti unset rather than empty.
                    datife.ListaDocumenti = new ObservableCollection<Datifedocumenti>();

                    foreach (var docfe in item.documenti)
                    {
                        Datifedocumenti ddoc = new Datifedocumenti();
                        Libreria.GestioneDB.CopiaProprieta(docfe.documento, ddoc);
                        ddoc.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
                        foreach (var righedocfe in docfe.righi)
                        {
                            Datiferighimovimenti drighe = new Datiferighimovimenti();
                            Libreria.GestioneDB.CopiaProprieta(righedocfe, drighe);
                            ddoc.ListaRighi.Add(drighe);
                        }
                        datife.ListaDocumenti.Add(ddoc);
                    }
                    // Only the first match is copied; the filter is on Id, so at most one header
                    // is expected.
                    break;
                }
            }
            return datife;
        }
        /// <summary>
        /// Same insert-or-update flow as AggiornaDatiFe, applied to one document; the document's
        /// IdDatiFE comes from whatever itemdarec carries.
        /// </summary>
        public void AggiornaDatiFeDoc(Datifedocumenti itemdarec)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                datifedocumenti Tdatifedocumenti = new datifedocumenti();

                if (itemdarec.Id != 0)
                {
                    Tdatifedocumenti = DBContext.datifedocumenti.First(x => x.Id == itemdarec.Id);
                }
                Libreria.GestioneDB.CopiaProprieta(itemdarec, Tdatifedocumenti); ;

                if (itemdarec.Id == 0)
                {
                    DBContext.datifedocumenti.Add(Tdatifedocumenti);
                }
                bool rit = GestioneDB.Salvadati(DBContext);
                if (rit)
                {
                    if (Tdatifedocumenti.Id == 0)
                    {
                        DBContext.datifedocumenti.Remove(Tdatifedocumenti);
                        DBContext.SaveChanges();
                        DBContext.datifedocumenti.Add(Tdatifedocumenti);
                        DBContext.SaveChanges();
                    }
                    itemdarec.Id = Tdatifedocumenti.Id;
                }

            }
        }
        /// <summary>
        /// Deletes the document with the same Id. Bridator lines are not removed here.
        /// </summary>
        public void CancellaFeDoc(Datifedocumenti itemdacanc)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // Precondition: a row with this Id exists; otherwise FirstOrDefault yields null
                // and that null is passed to Remove.
                datifedocumenti tcompdet = DBContext.datifedocumenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                DBContext.datifedocumenti.Remove(tcompdet);
                GestioneDB.Salvadati(DBContext);


            }
        }
        /// <summary>
        /// Same insert-or-update flow for one line; on success itemdarec.Id holds the stored key.
        /// </summary>
        public void AggiornaFeDocRigo(Datiferighimovimenti itemdarec)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                datiferighimovimenti Tdatiferighimovimenti = new datiferighimovimenti();

                if (itemdarec.Id != 0)
                {
                    Tdatiferighimovimenti = DBContext.datiferighimovimenti.First(x => x.Id == itemdarec.Id);
                }
                Libreria.GestioneDB.CopiaProprieta(itemdarec, Tdatiferighimovimenti); ;

                if (itemdarec.Id == 0)
                {
                    DBContext.datiferighimovimenti.Add(Tdatiferighimovimenti);
                }
                bool rit = GestioneDB.Salvadati(DBContext);
                if (rit)
                {
                    if (Tdatiferighimovimenti.Id == 0)
                    {
                        DBContext.datiferighimovimenti.Remove(Tdatiferighimovimenti);
                        DBContext.SaveChanges();
                        DBContext.datiferighimovimenti.Add(Tdatiferighimovimenti);
                        DBContext.SaveChanges();
                    }
                    itemdarec.Id = Tdatiferighimovimenti.Id;
                }

            }
        }

        public void CancellaFeDocRigo(Datiferighimovimenti itemdacanc)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // As in CancellaFeDoc, a missing Id leaves tcompdet null before Remove; the
                // Salvadati result is not checked.
                datiferighimovimenti tcompdet = DBContext.datiferighimovimenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                DBContext.datiferighimovimenti.Remove(tcompdet);
                GestioneDB.Salvadati(DBContext);


            }
        }
        /// <summary>
        /// Three-way result for the tabellafe row whose Provenienza is "M" and whose IdProvenienza
        /// equals idTmovmag: null when no such row exists, otherwise the row's swConsegna value.
        /// </summary>
        public bool? LeggiTabellafe(int idTmovmag)
        {
            bool? rit = null;
            tabellafe tbfe;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // With several matching rows, FirstOrDefault takes whichever one the database
                // returns first.
                tbfe = DBContext.tabellafe.FirstOrDefault(x => x.Provenienza == "M" && x.IdProvenienza == idTmovmag);

                if (tbfe != null)
                {
                rit = false;
                    if (tbfe.swConsegna)
                       rit = true;
                }
            }

            return rit;
        }

        /// <summary>
        /// Starts from the account flagged Predefinito and lets the current technician's email
        /// override it. Example: the default account has Id 3 and the technician's anagrafica email
        /// matches account 7, so 7 is returned; with no email match, 3 stays; with no default and
        /// no match, null.
        /// </summary>
        internal int? AccountIniziale(ObservableCollection<Account> listaaccount)
        {
            int? rit = null;
            if (listaaccount.FirstOrDefault(x => x.Predefinito == true) != null)
                rit = listaaccount.FirstOrDefault(x => x.Predefinito == true).Id;
            // The technician lookup runs only when IsNullOrZero is false for
            // InfoGlobali.TecnicoUtente; a technician Id with no tecnici row leaves the default in
            // place.
            if (!InfoGlobali.TecnicoUtente.IsNullOrZero())
            {
                using (LibreriaDBContext DBContext = new LibreriaDBContext())
                {
                    tecnici tecnico = DBContext.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if(tecnico != null)
                    {
                        // First throws if the technician's IdAnagrafica has no anagrafica row.
                        anagrafica anagr = DBContext.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        if (!string.IsNullOrEmpty(anagr.IndirizzoEmail))
                        {
                            Account acc = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == anagr.IndirizzoEmail);
                            if (acc != null)
                                rit = acc.Id;
                        }
                    }

                }

            }

            return rit;
        }

        /// <summary>
        /// True only when the price list has an IdListinoBase, a prezzinetti row with that Id
        /// exists, and its swPrezziIvati is set; every other case returns false.
        /// </summary>
        public bool PrezziNettiIvati(int? idlistino)
        {
            bool rit = false;

            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {

                // First throws when no listinovendita row has this Id, which includes a null
                // idlistino, since no row has a null Id.
                listinovendita listino = DBContext.listinovendita.First(x => x.Id == idlistino);
                if (listino.IdListinoBase.HasValue)
                {
                    prezzinetti prezzinetti = DBContext.prezzinetti.FirstOrDefault(x => x.Id == listino.IdListinoBase);
                    if (prezzinetti != null && prezzinetti.swPrezziIvati)
                        rit = true;
                }
            }

            return rit;
        }

        /// <summary>
        /// Returns the article code the given supplier uses for the article, looked up in
        /// articoliclifor by IdArticolo and IdCliente; both a missing row and an empty code give
        /// null, so callers need to test for null only.
        /// </summary>
        internal string LeggiFornitore(int idarticolo, int idfornitore)
        {
            string rit = null;
            articoliclifor dati;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                dati = DBContext.articoliclifor.FirstOrDefault(z => z.IdArticolo == idarticolo && z.IdCliente == idfornitore);
                if (dati != null && !string.IsNullOrEmpty(dati.CodiceArticolo))
                    rit = dati.CodiceArticolo;
            }
            return rit;
        }

        /// <summary>
        /// Unlike the other save methods, this one never loads an existing row and always goes
        /// through Add, so each call inserts a new movimentimagazzinoesistenza row.
        /// </summary>
        internal void AggiornaEsistenza(Movimentimagazzinoesistenza itemdarec)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                movimentimagazzinoesistenza tplt = new movimentimagazzinoesistenza();
                GestioneDB.CopiaProprieta(itemdarec, tplt);

                DBContext.movimentimagazzinoesistenza.Add(tplt);
                bool rit = GestioneDB.Salvadati(DBContext);
                if (rit)
                {
                    // Same key-0 recovery as in AggiornaDatiFe before the Id is copied back into
                    // itemdarec.
                    if (tplt.Id == 0)
                    {
                        DBContext.movimentimagazzinoesistenza.Remove(tplt);
                        DBContext.SaveChanges();
                        DBContext.movimentimagazzinoesistenza.Add(tplt);
                        DBContext.SaveChanges();
                    }
                    itemdarec.Id = tplt.Id;
                }
            }
        }

        /// <summary>
        /// The match is on Idmovimentimagazzinoarticoli, not on the row's own Id; when nothing
        /// matches, a new Movimentimagazzinoesistenza with default values is returned instead of
        /// null.
        /// </summary>
        internal Movimentimagazzinoesistenza LeggiMovimentoEsistenza(int idmovmag)
        {
           Movimentimagazzinoesistenza movmag= new Movimentimagazzinoesistenza();
            movimentimagazzinoesistenza dati;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {                
                dati = DBContext.movimentimagazzinoesistenza.FirstOrDefault(x => x.Idmovimentimagazzinoarticoli == idmovmag);
                if(dati !=null)
                    GestioneDB.CopiaProprieta(dati, movmag);
            }
            return movmag;
        }
    }
}
