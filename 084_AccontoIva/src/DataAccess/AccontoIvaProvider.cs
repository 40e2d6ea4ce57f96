/*
 * Lists the current company's accounting activities with their yearly settings. It also reads,
 * creates, updates or deletes the December tax entry for a given year and code, together with that
 * entry's link row and payment-form record. Every method opens its own LibreriaDBContext and
 * filters by Libreria.InfoGlobali.IdAziendaCorrente, so that global must hold the company id
 * before any call. Writes go through Libreria.GestioneDB.Salvadati, which ScriviTributo calls
 * several times because later rows need the ids produced by earlier saves.
 */
using System.Collections.ObjectModel;
using System.Linq;
using AccontoIva.Model;

namespace AccontoIva.DataAccess
{
    /// <summary>
    /// Holds no state of its own: each call is independent and reads the company id from the global
    /// at the moment it runs.
    /// </summary>
    public class AccontoIvaProvider
    {
        public AccontoIvaProvider()
        {
        }

        /// <summary>
        /// Lists the accounting activities of the current company, skipping those flagged as
        /// non-accounting (null counts as accounting), each with copies of bridator yearly settings.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {

            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            Aziendeattivita item = new Aziendeattivita();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Include loads the yearly rows in the same query, so the inner loop can read them
                // before the context is disposed; rows of other companies are filtered out here.
                var attivita = db.aziendeattivita.Include("aziendeattivitadatiannuali").Where(x => x.IdAziende == (int?)Libreria.InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false));
                foreach (var at in attivita)
                {
                    // A fresh object for each row is needed: reusing one instance would make every
                    // list entry point to the same last activity.
                    item = new Aziendeattivita();
                    item.Id = at.Id;
                    item.Codice = at.Codice;
                    item.Descrizione = at.Descrizione;
                    item.DataInizioAttivita = at.DataInizioAttivita;
                    item.DataFineAttivita = at.DataFineAttivita;
                    item.Atecofin2007 = at.Atecofin2007;
                    item.Atecofin2025 = at.Atecofin2025;
                    item.DescrizioneAttivita2007 = at.DescrizioneAttivita2007;
                    item.DescrizioneAttivita2025 = at.DescrizioneAttivita2025;
                    item.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();
                    foreach (var es in at.aziendeattivitadatiannuali)
                    {
                        Aziendeattivitadatiannuali esercizio = new Aziendeattivitadatiannuali();
                        // Each yearly row is copied into a new model object, so the returned list
                        // holds model objects rather than the database rows themselves.
                        Libreria.GestioneDB.CopiaProprieta(es, esercizio);
                        item.ListaEsercizi.Add(esercizio);
                    }
                    lista.Add(item);
                }
            }

            // When exactly two activities are found the first one is dropped and the caller gets
            // only the second; with one, three or more, all are returned unchanged.
            if (lista.Count() == 2) lista.RemoveAt(0);

            return lista; // Restituisce la lista caricata
        }


        /// <summary>
        /// Returns a copy of the December entry for the year and code; with no match it returns an
        /// empty Tributi whose Id is 0. importoacconto is not read.
        /// </summary>
        public Tributi LeggiTributo(int esercizio, decimal importoacconto, string codicetributo)
        {
            Tributi item = new Tributi();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var tributo = db.tributi.FirstOrDefault(x => x.IdAzienda == (int?)Libreria.InfoGlobali.IdAziendaCorrente && x.Anno == esercizio && x.Mese == 12 && x.Codice == codicetributo);
                if (tributo != null) Libreria.GestioneDB.CopiaProprieta(tributo, item);
            }
            return item;
        }

        /// <summary>
        /// Creates or updates the December entry for the year and code with the given amount, and
        /// keeps its link row and payment-form record number 20 in step with that amount.
        /// </summary>
        public void ScriviTributo(int esercizio, decimal importoacconto,string tributo)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The company is loaded with its registry record and bank accounts only to pick
                // the F24 payment type and IBAN for a new payment-form record.
                var azienda = db.aziende.Include("anagrafica.conticorrenti").FirstOrDefault(x => x.Id == (int?)Libreria.InfoGlobali.IdAziendaCorrente);

                 Aziende aziende = new Aziende();
                 aziende.TipoVersamentoF24 = azienda.TipoVersamentoF24;
                 if (azienda.anagrafica.conticorrenti.FirstOrDefault() != null)
                {
                    foreach (var conto in azienda.anagrafica.conticorrenti)
                    {
                        // The first account's IBAN is taken, then overwritten by each account
                        // flagged as default, so the last default wins: accounts A, B (default), C
                        // (default) give C's IBAN. With no default, A's IBAN stays unless it is
                        // empty, in which case the next account's is used.
                        if (string.IsNullOrEmpty(aziende.Iban) || conto.swPredefinito == true) aziende.Iban = conto.Iban;
                    }
                }


                var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == (int?)Libreria.InfoGlobali.IdAziendaCorrente && x.Anno == esercizio && x.Mese == 12 && x.Codice == tributo);
                if (tributi == null)
                {
                    // A new entry gets the same company, year, month and code that the lookup
                    // above uses, so a later call with the same arguments finds and updates this
                    // row instead of adding another.
                    tributi = new Libreria.Model.tributi();
                    tributi.IdAzienda = Libreria.InfoGlobali.IdAziendaCorrente.Value;
                    tributi.Anno = esercizio;
                    tributi.Mese = 12;
                    tributi.Tipo = "E";
                    tributi.Codice = tributo;
                    // The # placeholders give the year digits without padding, e.g. 2024 becomes
                    // "2024".
                    tributi.PeriodoDa = esercizio.ToString("####");
                    tributi.Provenienza = "C";
                }
                // These values are set on new and existing entries alike, so calling again with a
                // different amount overwrites the previous one.
                tributi.Importo = importoacconto;
                tributi.TipoImporto = "D";
                tributi.NumeroDelega = 20;
                


                // Only a new entry is added; an existing one is tracked by the context and saved
                // through bridator changed properties.
                if (tributi.Id == 0) db.tributi.Add(tributi);
                // Saving here gives a new entry its database Id, which the link row below copies
                // into IdTributi.
                Libreria.GestioneDB.Salvadati(db);

                // A new entry gets a payment-form record and a link row; an existing link only has
                // bridator amounts updated, keeping entry, link and form Saldo equal.
                if (tributi.tributiutilizzo == null || tributi.tributiutilizzo.Count() == 0)
                {
                    Libreria.Model.deleghe delega = new Libreria.Model.deleghe();
                    delega.IdAzienda = tributi.IdAzienda;
                    delega.Anno = esercizio;
                    delega.Mese = 12;
                    delega.Numero = 20;
                    delega.Saldo = importoacconto;
                    delega.TipoVersamento = aziende.TipoVersamentoF24;
                    delega.Iban = aziende.Iban;
                    delega.swBlocco = true;
                    db.deleghe.Add(delega);
                    // Saved before the link row is built, so delega.Id is already set when it is
                    // copied into IdDelega.
                    Libreria.GestioneDB.Salvadati(db);

                    Libreria.Model.tributiutilizzo utilizzo = new Libreria.Model.tributiutilizzo();    
                    utilizzo.IdTributi = tributi.Id;
                    utilizzo.Provenienza = "UD";
                    utilizzo.Importo = importoacconto;
                    utilizzo.IdDelega = delega.Id;
                    db.tributiutilizzo.Add(utilizzo);
                    Libreria.GestioneDB.Salvadati(db);   
                }
                else
                {
                    // First throws if the link or bridator payment-form record no longer exists.
                    var utiilizzo = db.tributiutilizzo.First(x => x.IdTributi == tributi.Id);
                    utiilizzo.Importo = importoacconto;
                    var delega = db.deleghe.First(x => x.Id == utiilizzo.IdDelega);
                    delega.Saldo = importoacconto;
                    Libreria.GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// Deletes the December entry for the year and code with bridator first link row and that row's
        /// payment-form record. With no entry nothing is removed and the save is still called.
        /// importoacconto is not read.
        /// </summary>
        public void CancellaTributo(int esercizio, decimal importoacconto, string tributo)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == (int?)Libreria.InfoGlobali.IdAziendaCorrente && x.Anno == esercizio && x.Mese == 12 && x.Codice == tributo);
                if (tributi != null)
                {
                    if (tributi.tributiutilizzo != null && tributi.tributiutilizzo.Count() != 0)
                    {
                        var tru=db.tributiutilizzo.First(x => x.IdTributi == tributi.Id);
                        var delega = db.deleghe.First(x => x.Id == tru.IdDelega);
                        // The payment-form record, the link row and the entry are all sent to the
                        // database in the single save that follows.
                        db.deleghe.Remove(delega);
                        db.tributiutilizzo.Remove(tru);
                    }
                    db.tributi.Remove(tributi);
                }
                Libreria.GestioneDB.Salvadati(db);
            }
        }

    }
}
