/*
 * Reads from the database, through LibreriaDBContext, the data a VAT account statement needs: a
 * company's operative activities with their yearly records, the customer and supplier list joined
 * to its registry data, and the VAT ledger lines filtered by company, activity, year, date range,
 * account and VAT code. Each method opens its own context, reads its query fully while the context
 * is open, copies the rows into model objects and returns a new ObservableCollection. The class
 * holds no state, so the methods can be called in any order. The statement query has two paths:
 * for account type "G" the account is matched on primanotaconti rows, otherwise on the primanota
 * fields.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using EstrattoContoIva.Model;
using Libreria;
using Libreria.DataContext;
using Aziendeattivita = EstrattoContoIva.Model.Aziendeattivita;
using Aziendeattivitadatiannuali = EstrattoContoIva.Model.Aziendeattivitadatiannuali;
using ListaECIva = EstrattoContoIva.Model.ListaECIva;
using ClientiFornitori = GestioneAnagrafica.Model.ClientiFornitori;
using primanotaiva = Libreria.Model.primanotaiva;

namespace EstrattoContoIva.DataAccess
{
    /// <summary>
    /// Has no fields, so one instance can serve every call.
    /// </summary>
    public class EstrattoContoIvaProvider
    {
        public EstrattoContoIvaProvider()
        {
        }

        /// <summary>
        /// Legge dal database tutte le attività dell'azienda e gli esercizi collegati
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            var ListaValori = new ObservableCollection<Aziendeattivita>();
            // This blank Aziendeattivita with default values is added first, so position 0 is
            // never a real activity and a company with no activities still returns a collection of
            // one element.
            var TempVal = new Aziendeattivita();

            ListaValori.Add(TempVal);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // A null swAttivitaNoContabile counts as operative, so only rows with the flag
                // explicitly true are dropped; atd is a subquery that gathers the yearly records
                // of each activity.
                var situazione = from attivita in BRIRAFEN.aziendeattivita
                                 where
                                     // in aziendeattivita sono riportate sia le attività operative sia quelle non contabili
                                     // sono interessato solo alle attività operative perciò devo escludere quelle non contabili
                                     attivita.IdAziende == idazienda && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                                 select new
                                 {
                                     attivita.Id, attivita.Codice, attivita.Descrizione,
                                     attivita.DataInizioAttivita, attivita.DataFineAttivita,
                                     atd = (from da in BRIRAFEN.aziendeattivitadatiannuali
                                         where
                                             da.IdAttivita == attivita.Id
                                         select da).ToList()
                                 };

                // ToList reads the rows before the using block disposes the context.
                foreach (var attivitapresente in situazione.ToList())
                {
                    // A new object is created on each pass; reusing TempVal would add the same
                    // reference again and again.
                    TempVal = new Aziendeattivita();
                    TempVal.Id = attivitapresente.Id;
                    TempVal.Codice = attivitapresente.Codice;
                    TempVal.Descrizione = attivitapresente.Descrizione;
                    TempVal.DataInizioAttivita = attivitapresente.DataInizioAttivita;
                    TempVal.DataFineAttivita = attivitapresente.DataFineAttivita;

                    // Every real activity gets a non-null ListaEsercizi, left empty when it has no
                    // yearly records.
                    TempVal.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();

                    foreach (var esercizi in attivitapresente.atd)
                    {
                        var TempVal2 = new Aziendeattivitadatiannuali();
                        // The result holds Aziendeattivitadatiannuali model objects filled from
                        // the rows by GestioneDB.CopiaProprieta, not the database rows themselves.
                        GestioneDB.CopiaProprieta(esercizi, TempVal2);
                        TempVal.ListaEsercizi.Add(TempVal2);
                    }

                    ListaValori.Add(TempVal);
                }
            }

            return ListaValori;
        }

        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            var Listavalori = new ObservableCollection<ClientiFornitori>();
            Listavalori.Clear();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The join is an inner join, so a clifor row with no matching anagrafica row does
                // not appear in the result.
                var situazione = from Anaclif in BRIRAFEN.clifor
                                 join anagrafica in BRIRAFEN.anagrafica on Anaclif.IdAnagrafica equals anagrafica.Id
                                 select new
                                 {
                                     Anaclif.Id, Anaclif.IdAnagrafica, Anaclif.Codice,
                                     anagrafica.RagionprineVane, anagrafica.CodiceFiscale,
                                     anagrafica.PartitaIva, anagrafica.RicercaBreve,
                                     anagrafica.DescrizioneInterna
                                 };

                // The query is enumerated inside the using block, while the context is still open.
                foreach (var anaclifpresente in situazione)
                {
                    var tempVal = new ClientiFornitori();
                    tempVal.Id = anaclifpresente.Id;
                    tempVal.IdAnagrafica = anaclifpresente.IdAnagrafica;
                    tempVal.Codice = anaclifpresente.Codice;
                    tempVal.RagionprineVane = anaclifpresente.RagionprineVane;
                    tempVal.CodiceFiscale = anaclifpresente.CodiceFiscale;
                    tempVal.PartitaIva = anaclifpresente.PartitaIva;
                    tempVal.RicercaBreve = anaclifpresente.RicercaBreve;
                    tempVal.DescrizioneInterna = anaclifpresente.DescrizioneInterna;

                    Listavalori.Add(tempVal);
                }
            }

            // ordino per ragione sociale
            var Listaordinata = new ObservableCollection<ClientiFornitori>(Listavalori.OrderBy(x => x.RagionprineVane));

            // The caller gets the sorted copy; with the default string comparer, null names sort
            // first, and OrderBy is stable, so equal names keep their query order.
            return Listaordinata;
        }

        internal ObservableCollection<ListaECIva> GetListaEC(int esercizio, DateTime datainizio, DateTime datafine,
                                                             int idazienda, int idattivita, string tipoconto,
                                                             int idscheda, string codiceiva)
        {
            // The parameters are grouped in one anonymous object, and both queries read them
            // through ci.
            var ci = new {
                idazienda,
                idattivita,
                esercizio,
                datainizio,
                datafine,
                tipoconto,
                idscheda,
                codiceiva
            };

            ObservableCollection<ListaECIva> ListaValori = new ObservableCollection<ListaECIva>();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Any type other than "G" takes this path, including "", which applies no type
                // filter. With tipoconto "", idscheda 0 and codiceiva null, only company,
                // activity, year and date limits apply.
                if (ci.tipoconto != "G")
                {
                    // One output row is made for each primanotaiva row, so a registration with two
                    // VAT codes gives two rows with the same IdPriman. A null codiceiva means no
                    // filter, while "" would match only an empty CodiceIva.
                    var situazioneIva = from Tpni in BRIRAFEN.primanotaiva
                        join pn in BRIRAFEN.primanota on Tpni.IdPrimaNota equals pn.Id
                        where
                            // filtro sull'azienda, è indispensabile
                            pn.IdAzienda == ci.idazienda
                            // filtro sull'attività, potrebbe essere anche 0
                            && (ci.idattivita == 0 || pn.IdAttivita == ci.idattivita)
                            // filtro sull'esercizio
                            && pn.Esercizio == ci.esercizio
                            // filtro sulle date di registrazione
                            && pn.DataRegistrazione >= ci.datainizio && pn.DataRegistrazione <= ci.datafine
                            // filtro sulla tipologia del conto
                            && (ci.tipoconto == "" || pn.TipoContropartita == ci.tipoconto)
                            // filtro sul conto inserito in precedenza
                            && (ci.idscheda == 0 || pn.Contropartita == ci.idscheda)
                            // filtro sul codice iva    
                            && (ci.codiceiva == null || Tpni.CodiceIva == ci.codiceiva)

                        select new
                        {
                            IdPriman = pn.Id, pn.DataRegistrazione, pn.NumeroRegistrazione, pn.DataDocumento, pn.NumeroDocumento,
                            pn.ProtocolloIva, pn.ProtocolloIvaBis, pn.Contropartita, pn.TipoContropartita,
                            pn.IdCausaleContabile, pn.TotaleRegistrazione,
                            Tpni.CodiceIva, Tpni.Imponibile, Tpni.Imposta
                        };

                    // ToList reads everything while the context is open.
                    foreach (var itemivapresente in situazioneIva.ToList())
                    {
                        var tempValiva = new ListaECIva();
                        GestioneDB.CopiaProprieta(itemivapresente, tempValiva);
                        // ProtocolloIva is reset after the copy, so the formatted text below
                        // replaces whatever CopiaProprieta put there.
                        tempValiva.ProtocolloIva = string.Empty;
                        if (itemivapresente.ProtocolloIva != null)
                        {
                            // "#####0" prints the number without padding and with at least one
                            // digit: protocol 42 with bis 3 gives "42/3", 42 without bis gives
                            // "42", and 0 gives "0". When ProtocolloIva is null the text stays
                            // empty even if ProtocolloIvaBis is set.
                            tempValiva.ProtocolloIva = itemivapresente.ProtocolloIva.Value.ToString("#####0");
                            if (itemivapresente.ProtocolloIvaBis != null)
                                tempValiva.ProtocolloIva += "/" +
                                                            itemivapresente.ProtocolloIvaBis.Value.ToString("#0");
                        }

                        ListaValori.Add(tempValiva);
                    }
                }
                else
                {
                    // On this path TipoContropartita and Contropartita are not checked. The
                    // account is matched through the conti subquery instead, and there idscheda 0
                    // is not a wildcard: it matches only account lines whose
                    // IdSchedaSchedaContabile is 0.
                    var situazioneIva = from Tpni in BRIRAFEN.primanotaiva
                        join pn in BRIRAFEN.primanota on Tpni.IdPrimaNota equals pn.Id
                        where
                            // filtro sull'azienda, è indispensabile
                            pn.IdAzienda == ci.idazienda
                            // filtro sull'attività, potrebbe essere anche 0
                            && (ci.idattivita == 0 || pn.IdAttivita == ci.idattivita)
                            // filtro sull'esercizio
                            && pn.Esercizio == ci.esercizio
                            // filtro sulle date di registrazione
                            && pn.DataRegistrazione >= ci.datainizio && pn.DataRegistrazione <= ci.datafine
                            // filtro sul codice iva    
                            && (ci.codiceiva == null || Tpni.CodiceIva == ci.codiceiva)
                        select new
                        {
                            IdPriman = pn.Id, pn.DataRegistrazione, pn.NumeroRegistrazione, pn.DataDocumento, pn.NumeroDocumento,
                            pn.ProtocolloIva, pn.ProtocolloIvaBis, pn.Contropartita, pn.TipoContropartita,
                            pn.IdCausaleContabile, pn.TotaleRegistrazione,
                            Tpni.CodiceIva, Tpni.Imponibile, Tpni.Imposta,
                            // qui cerco le corrispondenze sui conti perché non ci sono
                            // sulla prima nota e cerco anche il conto selezionato
                            conti = (from Tmovcon in BRIRAFEN.primanotaconti
                                where
                                    // solo il record di registrazione
                                    Tmovcon.IdPrimaNota == pn.Id
                                    // filtro sulla tipologia, che per il bilancio è "G"
                                    && Tmovcon.TipoConto == "G"
                                    // filtro sul conto inserito in precedenza
                                    && Tmovcon.IdSchedaSchedaContabile == ci.idscheda
                                select Tmovcon).ToList()
                        };

                    foreach (var itemivapresente in situazioneIva.ToList())
                    {
                        // A VAT line is kept only when its registration has at least one "G"
                        // account line on the chosen account. Several matching account lines still
                        // give a single output row per VAT line.
                        if (itemivapresente.conti != null && itemivapresente.conti.Count() != 0)
                        {
                            var tempValiva = new ListaECIva();
                            GestioneDB.CopiaProprieta(itemivapresente, tempValiva);
                            // The protocol text is built the same way as on the other path, so
                            // both kinds of account show the same format.
                            tempValiva.ProtocolloIva = string.Empty;
                            if (itemivapresente.ProtocolloIva != null)
                            {
                                tempValiva.ProtocolloIva = itemivapresente.ProtocolloIva.Value.ToString("#####0");
                                if (itemivapresente.ProtocolloIvaBis != null)
                                    tempValiva.ProtocolloIva += "/" +
                                                                itemivapresente.ProtocolloIvaBis.Value.ToString("#0");
                            }

                            ListaValori.Add(tempValiva);
                        }
                    }
                }
            }

            // riordino per data e registrazione
            var Listaordinata = new ObservableCollection<ListaECIva>(ListaValori.OrderBy(o => o.DataRegistrazione)
                                                                                 .ThenBy(o => o.NumeroRegistrazione));

            // The returned collection is ordered by registration date, with ties broken by
            // registration number, so the several VAT lines of one registration stay next to each
            // other.
            return Listaordinata;
        }
    }
}
