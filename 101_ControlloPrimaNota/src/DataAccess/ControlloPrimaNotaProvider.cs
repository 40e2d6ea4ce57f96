/*
 * Reads accounting lookups and VAT journal rows, each method in its own short-lived
 * LibreriaDBContext. Each method runs its query while the context is open, builds new model
 * objects from the rows and returns them in an ObservableCollection after the using block has
 * disposed the context. CaricaAttivita and GetSezionali put a blank, default-constructed entry at
 * index 0 ahead of the database rows. GetListaIva reads the current company from the shared
 * InfoGlobali.IdAziendaCorrente rather than from a parameter. No method depends on another having
 * been called first.
 */
using ControlloPrimaNota.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace ControlloPrimaNota.DataAccess
{
    /// <summary>
    /// Loads lookup data and VAT journal rows for the accounting check; each method opens bridator own
    /// LibreriaDBContext and returns detached copies, so no entity stays tracked after return.
    /// </summary>
    public class ControlloPrimaNotaProvider
    {
        public ControlloPrimaNotaProvider()
        {
        }
        /// <summary>
        /// Returns the activities of company idazienda that are not flagged as non-accounting, each
        /// carrying its annual data in ListaEsercizi. A company with no matching activities still
        /// yields a one-item list holding only the blank entry.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda) {
            ObservableCollection<Aziendeattivita> elencoAttivita = new ObservableCollection<Aziendeattivita>();
            Aziendeattivita att = new Aziendeattivita();
            // The blank entry makes the count always one more than the number of matching
            // activities, so callers that index into the list must allow for it.
            elencoAttivita.Add(att);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // A null swAttivitaNoContabile counts the same as false, so activities with an
                // unset flag are kept.
                var query = from attivita in DNROC.aziendeattivita
                            where attivita.IdAziende == idazienda && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                            select new
                            {
                                Id = attivita.Id,
                                Codice = attivita.Codice,
                                Descrizione = attivita.Descrizione,
                                DataInizioAttivita = attivita.DataInizioAttivita,
                                DataFineAttivita = attivita.DataFineAttivita,
                                atd = (from da in DNROC.aziendeattivitadatiannuali
                                       where da.IdAttivita == attivita.Id
                                       select da).ToList()
                            };
                // The query is materialized here, inside the using block, before the context is
                // disposed.
                var risultato = query.ToList();
                foreach (var ris in risultato)
                {
                    // A fresh object is assigned to att, so the blank entry already added at index
                    // 0 is never overwritten.
                    att = new Aziendeattivita();
                    att.Id = ris.Id;
                    att.Codice = ris.Codice;
                    att.Descrizione = ris.Descrizione;
                    att.DataInizioAttivita= ris.DataInizioAttivita;
                    att.DataFineAttivita = ris.DataFineAttivita;
                    att.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();

                    //Aggiorna l'elenco degli esercizi dell'attività riversando tutti i dati dell'attività medesima.
                    foreach (var datiannuali in ris.atd)
                    {
                        Aziendeattivitadatiannuali attd = new Aziendeattivitadatiannuali();
                        // Each annual row is handed to GestioneDB.CopiaProprieta with a new target
                        // object, and that target, not the row, goes into ListaEsercizi.
                        GestioneDB.CopiaProprieta(datiannuali, attd);
                        att.ListaEsercizi.Add(attd);
                    }
                    elencoAttivita.Add(att);
                }    
            }
            return elencoAttivita;
        }
        /// <summary>
        /// Returns every VAT section with no filter, preceded by the same blank entry at index 0.
        /// </summary>
        internal ObservableCollection<Sezionaliiva> GetSezionali()
        {
            ObservableCollection<Sezionaliiva> sezionali = new ObservableCollection<Sezionaliiva>();
            Sezionaliiva sez = new Sezionaliiva();
            sezionali.Add(sez);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (sezionaliiva sezionale in DNROC.sezionaliiva)
                {
                    sez = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(sezionale, sez);
                    sezionali.Add(sez);
                }
            }
            return sezionali;
        }

        /// <summary>
        /// Every sector is returned, even one with no accounts for idstruttura; bridator customer,
        /// supplier and partner accounts then stay unset.
        /// </summary>
        public ObservableCollection<Settoriattivita> GetSettoriAttivita(int idstruttura)
        {
            ObservableCollection<Settoriattivita> sadg = new ObservableCollection<Settoriattivita>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {                
                var query = from Tatt in DNROC.settoriattivita
                            select new 
                            {
                                attivita = Tatt,
                                conti = (from Tconti in DNROC.settoriattivitaconti
                                        where (int)Tconti.IdSettore == (int)Tatt.Id 
                                              && Tconti.IdStruttura == idstruttura
                                        select Tconti).ToList()
                            };
                var riscontri = query.ToList();
                foreach (var riscontro in riscontri)
                {
                    Settoriattivita item = new Settoriattivita();
                    item.Id = riscontro.attivita.Id;
                    item.Codice = riscontro.attivita.Codice;
                    item.Descrizione = riscontro.attivita.Descrizione;
                    foreach (var conti in riscontro.conti)
                    {
                        // Only the codes C, F and S set an account and other codes are ignored.
                        // With no ordering, if two rows share a code, say two C rows, the one
                        // enumerated last sets ContoCliente.
                        switch (conti.Tipo)
                        {
                            case "C":
                                item.ContoCliente = conti.Conto;
                                break;
                            case "F":
                                item.ContoFornitore = conti.Conto;
                                break;
                            case "S":
                                item.ContoSocio = conti.Conto;
                                break;
                        }
                    }
                    sadg.Add(item);
                }
            }

            return sadg;
        }
        /// <summary>
        /// Returns VAT lines of the current company whose journal entry has a VAT register date in
        /// year stampaesercizio; idattivita 0 disables the activity filter, so stampaesercizio 2023
        /// with idattivita 0 gives all 2023 lines of every activity.
        /// </summary>
        internal ObservableCollection<PrimaNotaIva> GetListaIva(int stampaesercizio, int idattivita)
        {
            ObservableCollection<PrimaNotaIva> pivas = new ObservableCollection<PrimaNotaIva>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var query = from Tpiva in DNROC.primanotaiva
                            where Tpiva.primanota.IdAzienda == InfoGlobali.IdAziendaCorrente 
                            where idattivita == 0 || Tpiva.primanota.IdAttivita == idattivita
                            where Tpiva.primanota.DataRegistroIva != null && ((DateTime)Tpiva.primanota.DataRegistroIva).Year == stampaesercizio
                            select new
                            {
                                // There is no grouping or Distinct, so IdPrimaNota repeats
                                // whenever several VAT lines point to the same journal entry.
                                Tpiva.IdPrimaNota,
                                Tpiva.primanota.ProtocolloIva,
                                Tpiva.primanota.ProtocolloIvaBis,
                                Tpiva.primanota.ProtocolloCEEIva,
                                Tpiva.primanota.ProtocolloCEEIvaBis,
                                Tpiva.primanota.IdCausaleContabile,
                                Tpiva.primanota.causalicontabili.modellicontabili.RegistroIVA
                            };
                var righe = query.ToList();
                foreach (var riga in righe)
                {
                    PrimaNotaIva pef = new PrimaNotaIva();
                    GestioneDB.CopiaProprieta(riga, pef);
                    pivas.Add(pef);
                }
            }
            return pivas;
        }
    }
}
