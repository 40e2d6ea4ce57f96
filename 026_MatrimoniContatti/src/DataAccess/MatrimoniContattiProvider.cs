/*
 * Reads and writes event contact records through a LibreriaDBContext that each method opens and
 * disposes on its own, copying rows into Contatti, Tabelle and similar model objects for the UI.
 * The constructor loads the status codes and event types once into the stati and tipieventi
 * fields, and later methods use those cached lists to fill in descriptions, so both must hold
 * every code the stored rows use. GetContatti merges two queries and then filters in memory.
 * AggiornaContatto and AggiornaStatoContatto save contact changes, and the status change also
 * writes a history row that GetContatti and GetStoriciStato read back. ConfermaEvento turns a
 * contact into an event with charges and an optional note, then links the contact to it; several
 * write paths ask the user through message boxes and stop on a No answer.
 */
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaHotel;
using MatrimoniContatti.Model;
using Libreria;
using Libreria.DataContext;
using System.Windows;
using System.Text;

namespace MatrimoniContatti.DataAccess
{
    /// <summary>
    /// No context is kept between calls. Each method copies what it needs into model objects before
    /// its context is disposed, so callers never get tracked entities except inside a method's own
    /// scope.
    /// </summary>
    public class MatrimoniContattiProvider
    {
        
        /// <summary>
        /// Status lookup of code and description, filled in the constructor from tabellaparametri
        /// rows of type STATOCONT. Changes made later in the database are not seen by this
        /// instance.
        /// </summary>
        ObservableCollection<Tabelle> stati = new();
        /// <summary>
        /// Event type lookup filled once in the constructor. GetTipiEventi returns this same
        /// collection instance, so every caller shares it.
        /// </summary>
        ObservableCollection<Tabelle> tipieventi = new();
        /// <summary>
        /// Settings object read at field initialization. Its confirmed and waiting-list status
        /// codes and its charge service Ids steer ConfermaEvento, GetNumerodiEventiByDate and
        /// AggiornaContatto.
        /// </summary>
        public LibreriaHotel.Model.Obvitix obvitix = VarieHotel.GetObviTix();
        public MatrimoniContattiProvider()
        {
            // Both caches are loaded here, each with its own short-lived context, so building the
            // provider already queries the database.
            stati = CaricaStati();
            tipieventi = CaricaTipiEventi();
        }
        ObservableCollection<Tabelle> CaricaTipiEventi()
        {
            using var DNROC = new LibreriaDBContext();
            {
                // The ObservableCollection constructor enumerates the query here, while the
                // context is still open, so the returned list does not depend on the disposed
                // context.
                var rtn = new ObservableCollection<Tabelle>(DNROC.matrimonitipieventi.Select(items => new Tabelle() { Id = items.Id, Codice = items.Codice, Descrizione = items.Descrizione }));
                return rtn;
            }
        }
        public ObservableCollection<StrutturaRicettiva> GetStrutture()
        {
            using var DNROC = new LibreriaDBContext();
            // Only Id and Descrizione are projected. The list is materialized before the using
            // declaration disposes the context at method end.
            return new ObservableCollection<StrutturaRicettiva>(DNROC.strutturericettive.Select(strutture => new StrutturaRicettiva
            {
                Id = strutture.Id,
                Descrizione = strutture.Descrizione,
            }));
        }
        internal ObservableCollection<Canale> GetCanali()
        {
            using var DNROC = new LibreriaDBContext();
            // Same pattern as GetStrutture: the projection runs at once and only Id and
            // Descrizione are filled.
            return new ObservableCollection<Canale>(DNROC.canali.Select(canale => new Canale
            {
                Id = canale.Id,
                Descrizione = canale.Descrizione,
            }));
        }
        /// <summary>
        /// Results come from two queries over matrimonicontatti. The first filters by contact date
        /// or event period, and the second by the three option dates. They are merged by Id, then
        /// descriptions are filled and the status filters run in memory. A null struttura or one
        /// with Id 0 means every structure, and a null tipoeventofiltro means any type. With
        /// swdataevento the merge order is kept; otherwise the list is sorted newest DataContatto
        /// first.
        /// </summary>
        public ObservableCollection<Contatti> GetContatti(StrutturaRicettiva? struttura, DateTime? dalladata, DateTime? alladata, string referente, ObservableCollection<Tabelle>? statifiltro, Tabelle tipoeventofiltro, bool swdataevento, Tabelle? statoprecedente)
        {
            using var DNROC= new LibreriaDBContext();
            {
                // The query is only composed here. Nothing runs against the database until results
                // is enumerated in the merge loop.
                var query = DNROC.matrimonicontatti.Select(contatti => contatti);
                if (struttura != null && struttura.Id != 0)
                    query = query.Where(x => x.IdStruttura == struttura.Id);
                // In event-period mode a contact passes when its PeriodoDal..PeriodoAl range
                // overlaps the requested range. For example, a request for 10–20 June and a period
                // of 18–25 June pass because 18 <= 20 and 25 >= 10. Rows with a null period end
                // are dropped.
                if (swdataevento)
                {
                    if (dalladata.HasValue)
                        query = query.Where(x => x.PeriodoDal != null && x.PeriodoDal<=alladata);
                    if (alladata.HasValue)
                        query = query.Where(x => x.PeriodoAl != null && x.PeriodoAl >= dalladata);
                }
                else
                {
                    // In contact-date mode both bounds are inclusive and either may be missing.
                    if (dalladata.HasValue)
                        query = query.Where(x => x.DataContatto >= dalladata);
                    if (alladata.HasValue)
                        query = query.Where(x => x.DataContatto <= alladata);
                }

                if (tipoeventofiltro != null)
                    query = query.Where(x => x.TipoEvento == tipoeventofiltro.Codice);


                // This projection is translated to SQL, so the navigation properties become joins.
                // StatoPrecedente is a correlated subquery that takes the history row with the
                // latest Data, which is the status saved by the most recent AggiornaStatoContatto
                // call. It is null when the contact has no history.
                var results = query.Select(contatti => new
                {
                    Id = contatti.Id,
                    DataContatto = contatti.DataContatto,
                    DataOpzionata1 = contatti.DataOpzionata1,
                    DataOpzionata2 = contatti.DataOpzionata2,
                    DataOpzionata3 = contatti.DataOpzionata3,
                    Descrizione = contatti.Descrizione,
                    IdStruttura = contatti.IdStruttura,
                    Struttura = contatti.strutturericettive.Descrizione,
                    IdAnagrafica1 = contatti.IdAnagrafica1,
                    IdAnagrafica2 = contatti.IdAnagrafica2,
                    IdCanale = contatti.IdCanale,
                    Canale = contatti.canali.Descrizione,
                    NoteMenu = contatti.NoteMenu,
                    NumeroOspiti = contatti.NumeroOspiti,
                    PeriodoAl = contatti.PeriodoAl,
                    PeriodoDal = contatti.PeriodoDal,
                    Referente1 = contatti.anagrafica.RagionprineVane,
                    Referente2 = contatti.anagrafica_IdAnagrafica2.RagionprineVane,
                    swRitoCivile = contatti.swRitoCivile,
                    TipoEvento = contatti.TipoEvento,
                    Stato = contatti.Stato,
                    IdEvento = contatti.IdEvento,
                    DataEvento = contatti.matrimonieventi != null ? contatti.matrimonieventi.DataEvento : (DateTime?)null,
                    StatoEvento = contatti.matrimonieventi != null ? contatti.matrimonieventi.Stato : null,
                    DataScadenzaOpzione = contatti.DataScadenzaOpzione,
                    StatoPrecedente = DNROC.matrimonicontattistorico.Where(storico => storico.IdContatto == contatti.Id)
                                                                   .OrderByDescending(storico => storico.Data)
                                                                   .Select(storico => new
                                                                   {
                                                                       Stato = storico.Stato
                                                                   })
                                                                   .FirstOrDefault()
                });
                // The referent match is a case-insensitive substring test against either referent
                // name. It applies only to this first set; the option-date set below gets no
                // referent filter.
                if (!string.IsNullOrEmpty(referente))
                    results = results.Where(x => x.Referente1.ToUpper().Contains(referente.ToUpper()) || x.Referente2.ToUpper().Contains(referente.ToUpper()));

                // The second set starts again from all contacts, so it can bring in contacts the
                // period or date filters above left out.
                var queryContatti = DNROC.matrimonicontatti.Select(contatti => contatti);

                if (struttura != null && struttura.Id != 0)
                    queryContatti = queryContatti.Where(x => x.IdStruttura == struttura.Id);

                // With option dates, the upper and lower bounds may be met by different dates. For
                // example, options on 1 June and 30 June pass a 10–20 June request, because 1 <=
                // 20 and 30 >= 10.
                if (swdataevento)
                {
                    if (alladata.HasValue)
                        queryContatti = queryContatti.Where(x => (x.DataOpzionata1 != null && x.DataOpzionata1 <= alladata) ||
                    (x.DataOpzionata2 != null && x.DataOpzionata2 <= alladata) ||
                    (x.DataOpzionata3 != null && x.DataOpzionata3 <= alladata));
                    if (dalladata.HasValue)
                        queryContatti = queryContatti.Where(x => (x.DataOpzionata1 != null && x.DataOpzionata1 >= dalladata) ||
                    (x.DataOpzionata2 != null && x.DataOpzionata2 >= dalladata) ||
                    (x.DataOpzionata3 != null && x.DataOpzionata3 >= dalladata));
                }
                else
                {
                    // In contact-date mode this set is built from the first query, with its
                    // structure, date and type filters, plus a day-level DataContatto range check.
                    queryContatti = query.Where(x => x.DataContatto.Date >= dalladata && x.DataContatto.Date <= alladata);
                }

                if (tipoeventofiltro != null)
                    queryContatti = queryContatti.Where(x => x.TipoEvento == tipoeventofiltro.Codice);

                // ToList runs the query, and the projection then runs in memory. Missing related
                // rows therefore yield empty strings instead of failing. StatoPrecedente runs a
                // separate history query for each contact while the context is still open.
                var resultsContatti = queryContatti.ToList().Select(contatti => new
                {
                    Id = contatti.Id,
                    DataContatto = contatti.DataContatto,
                    DataOpzionata1 = contatti.DataOpzionata1,
                    DataOpzionata2 = contatti.DataOpzionata2,
                    DataOpzionata3 = contatti.DataOpzionata3,
                    Descrizione = contatti.Descrizione,
                    IdStruttura = contatti.IdStruttura,
                    Struttura = contatti.strutturericettive != null ? contatti.strutturericettive.Descrizione : "",
                    IdAnagrafica1 = contatti.IdAnagrafica1,
                    IdAnagrafica2 = contatti.IdAnagrafica2,
                    IdCanale = contatti.IdCanale,
                    Canale = contatti.canali != null ? contatti.canali.Descrizione : "",
                    NoteMenu = contatti.NoteMenu,
                    NumeroOspiti = contatti.NumeroOspiti,
                    PeriodoAl = contatti.PeriodoAl,
                    PeriodoDal = contatti.PeriodoDal,
                    Referente1 = contatti.anagrafica != null ? contatti.anagrafica.RagionprineVane : "",
                    Referente2 = contatti.anagrafica_IdAnagrafica2 != null ? contatti.anagrafica_IdAnagrafica2.RagionprineVane : "",
                    swRitoCivile = contatti.swRitoCivile,
                    TipoEvento = contatti.TipoEvento,
                    Stato = contatti.Stato,
                    IdEvento = contatti.IdEvento,
                    DataEvento = contatti.matrimonieventi != null ? contatti.matrimonieventi.DataEvento : (DateTime?)null,
                    StatoEvento = contatti.matrimonieventi != null ? contatti.matrimonieventi.Stato : null,
                    StatoPrecedente = DNROC.matrimonicontattistorico.Where(storico => storico.IdContatto == contatti.Id)
                                                                   .OrderByDescending(storico => storico.Data)
                                                                   .Select(storico => new
                                                                   {
                                                                       Stato = storico.Stato
                                                                   })
                                                                   .FirstOrDefault()
                });
                // Merged output. Contacts from the first set are added first, so for a duplicate
                // Id the first set's values win.
                var risultato = new ObservableCollection<Contatti>();
                // Contacts whose linked event has status "CC" are left out. A contact with no
                // event has a null StatoEvento and stays.
                foreach (var item in results.Where(x => x.StatoEvento != "CC"))
                {
                    var contattotrovato = new Contatti();
                    // In the item, StatoPrecedente is a nested object holding Stato, so the status
                    // string is set separately after the copy.
                    Libreria.GestioneDB.CopiaProprieta(item, contattotrovato);
                    if (item.StatoPrecedente != null)
                        contattotrovato.StatoPrecedente = item.StatoPrecedente.Stato;
                    risultato.Add(contattotrovato);
                }
                foreach (var item in resultsContatti.Where(x => x.StatoEvento != "CC"))
                {
                    // The two queries can return the same contact. An Id already added from the
                    // first set is skipped, so each contact appears only once and keeps bridator
                    // first-set values.
                    if (risultato.FirstOrDefault(x => x.Id == item.Id) == null)
                    {
                        var contattotrovato = new Contatti();
                        Libreria.GestioneDB.CopiaProprieta(item, contattotrovato);
                        if (item.StatoPrecedente != null)
                            contattotrovato.StatoPrecedente = item.StatoPrecedente.Stato;
                        risultato.Add(contattotrovato);
                    }
                }

                // Descriptions are taken from the cached lookups. A status code missing from stati
                // is caught and leaves DescrizioneStato empty.
                foreach (var item in risultato)
                {
                    if (!string.IsNullOrEmpty(item.Stato))
                    {
                        try
                        {
                            item.DescrizioneStato = stati.FirstOrDefault(x => x.Codice == item.Stato).Descrizione;
                        }
                        catch(NullReferenceException)
                        {
                            item.DescrizioneStato = string.Empty;
                        }
                    }
                    if (!string.IsNullOrEmpty(item.StatoPrecedente))
                        item.DescrizioneStatoPrecedente = stati.FirstOrDefault(x => x.Codice == item.StatoPrecedente).Descrizione;
                    if (!string.IsNullOrEmpty(item.TipoEvento))
                        item.DescrizioneEvento = tipieventi.FirstOrDefault(x => x.Codice == item.TipoEvento).Descrizione;
                }



                // The state filter only acts when at least one entry is Selezionato. It then
                // removes contacts whose Stato equals the code of an unselected entry. For
                // example, with A selected and B unselected, contacts in B are removed, and those
                // in A or in codes absent from statifiltro stay. With nothing selected, nothing is
                // removed.
                if (statifiltro != null)
                {
                    if (statifiltro.FirstOrDefault(x => x.Selezionato) != null)
                    {
                        foreach (var statodafiltrare in statifiltro.Where(x => !x.Selezionato))
                        {
                            // The loop walks a ToList snapshot because removing from risultato
                            // while enumerating it directly would throw.
                            foreach (var foundCont in risultato.ToList())
                            {
                                if (foundCont.Stato == statodafiltrare.Codice)
                                {
                                    risultato.Remove(foundCont);
                                }
                            }
                        }
                    }
                }

                // Keeps only exact matches on the previous status code, so contacts without any
                // history drop out here.
                if (statoprecedente != null)
                    risultato = new ObservableCollection<Contatti>(risultato.Where(x => x.StatoPrecedente == statoprecedente.Codice));
                if (swdataevento)
                    return risultato;
                return new ObservableCollection<Contatti>(risultato.OrderByDescending(x => x.DataContatto));
            }
        }

        /// <summary>
        /// The history row and the contact update are saved together in one Salvadati call. Both
        /// the stored row and the caller's contatto get the new date and status, so the caller's
        /// copy matches the database without a reload.
        /// </summary>
        internal void AggiornaStatoContatto(Contatti contatto, DateTime dataModificaStato, string statoModificato)
        {
            using var DNROC = new LibreriaDBContext();
            {
                var found = DNROC.matrimonicontatti.FirstOrDefault(x => x.Id == contatto.Id);
                // The history values come from the caller's contatto, not from the stored row, so
                // the history records the state the caller last held.
                var contattostoricotrovato = new matrimonicontattistorico();
                contattostoricotrovato.IdContatto = contatto.Id;
                // History keeps the old DataContatto as bridator date. GetContatti orders history by
                // this date to find the previous status, so the order of these steps matters.
                contattostoricotrovato.Data = contatto.DataContatto;
                contattostoricotrovato.Stato = contatto.Stato;
                DNROC.matrimonicontattistorico.Add(contattostoricotrovato);
                found.DataContatto = dataModificaStato;
                found.Stato = statoModificato;
                contatto.DataContatto = dataModificaStato;
                contatto.Stato = statoModificato;
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Returns the history rows of one contact, newest Data first, with each status description
        /// resolved from the stati cache.
        /// </summary>
        public ObservableCollection<Matrimonicontattistorico> GetStoriciStato(int idcontatto)
        {
            using var DNROC = new LibreriaDBContext();
            {
                var query = DNROC.matrimonicontattistorico.Where(storico => storico.IdContatto == idcontatto).OrderByDescending(storico => storico.Data);
                var rtn = new ObservableCollection<Matrimonicontattistorico>(query.Select(storico => new Matrimonicontattistorico
                {
                    Id = storico.Id,
                    Data = storico.Data,
                    IdContatto = storico.IdContatto,
                    Stato = storico.Stato
                }));
                foreach (var item in rtn)
                {
                    // Each history status code must exist in stati for this lookup to find a
                    // description.
                    item.DescrizioneStato = stati.FirstOrDefault(x => x.Codice == item.Stato).Descrizione;
                }
                return rtn;
            }
        }
        public Matrimonicontattistorico GetStorico(int id)
        {
            // The method returns null when no history row has this Id; otherwise it returns a copy
            // detached from the context.
            Matrimonicontattistorico rtn = null;
            using var DNROC = new LibreriaDBContext();
            {
                var query = DNROC.matrimonicontattistorico.FirstOrDefault(x => x.Id == id);

                if (query != null)
                {
                    rtn = new Matrimonicontattistorico();
                    GestioneDB.CopiaProprieta(query, rtn);
                }
            }
            return rtn;
        }

        /// <summary>
        /// Builds a matrimonieventi from the contact, adds adult and child charges and, for some
        /// licences, a contract note, assigns a contract number and saves. It then links the
        /// contact to the new event and saves again. It returns the new event Id, or null when the
        /// user declines a clash, the contact is not found, a needed price is missing or the first
        /// save fails.
        /// </summary>
        internal int? ConfermaEvento(Contatti contatto, DateTime Data, int? idSalaScelta)
        {

            matrimonieventi? eventiesistente;
            using (var DNROC = new LibreriaDBContext())
            {
                // The clash check needs an exact DateTime match on the same room among confirmed
                // events, so a different time part does not count as a clash.
                eventiesistente = DNROC.matrimonieventi.FirstOrDefault(x => x.DataEvento == Data && x.IdSala == idSalaScelta && x.Stato == obvitix.CodiceConfermatoEventi);
                if (eventiesistente != null)
                {
                    // A Yes answer goes ahead despite the clash, and only No stops the method.
                    var rispEv = System.Windows.MessageBox.Show($"Evento {eventiesistente.Descrizione} già previsto in data {Data.ToString("dd/MM/yyyy")} nella sala selezionata, confermi l'evento?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo);
                    if (rispEv == MessageBoxResult.No)
                        return null;
                }

                var foundCont = DNROC.matrimonicontatti.FirstOrDefault(x => x.Id == contatto.Id);
                if(foundCont == null)
                    return null;

                // contatto.IdStruttura must have a value, because the (int) cast throws
                // InvalidOperationException on a null nullable int.
                var nuovoEvento = new matrimonieventi()
                {
                    DataEvento = Data,
                    IdCommittente1 = contatto.IdAnagrafica1,
                    IdCommittente2 = contatto.IdAnagrafica2,
                    Descrizione = contatto.Descrizione,
                    IdStruttura = (int)contatto.IdStruttura,
                    NotaContatto = contatto.NoteMenu,
                    NumeroOspiti = contatto.NumeroOspiti,
                    NumeroBambini = contatto.NumeroBambini,
                    swRitoCivile = contatto.swRitoCivile,
                    CodiceUtente = Libreria.InfoGlobali.CodiceUtente,
                    DataCreazione = DateTime.Now,
                    IdSala = idSalaScelta,
                    TipoEvento = contatto.TipoEvento
                };

                #region Addebiti Adulti
                // The adult charge is added only when the settings define its service Id and the
                // guest count is neither null nor zero. For example, 80 guests at 60 gives one row
                // with Quantita 80 and Valore 60. The charge is tied to the event through the
                // navigation property, so it is inserted with the event.
                if (obvitix.IdAddebitoEventoAdulto.HasValue == true && nuovoEvento.NumeroOspiti.IsNullOrZero() == false)
                {
                    if (contatto.PrezzoAdulti.HasValue == false)
                    {
                        // Returning here leaves the added entities unsaved, and the context is
                        // discarded, so nothing reaches the database.
                        System.Windows.MessageBox.Show("Prezzo adulti non impostato");
                        return null;
                    }
                    matrimoniaddebiti addebitoEventoAdulto = new()
                    {
                        DataInizio = Data,
                        DataFine = Data,
                        matrimonieventi = nuovoEvento,
                        IdServizio = obvitix.IdAddebitoEventoAdulto.Value,
                        Quantita = nuovoEvento.NumeroOspiti.Value,
                        Valore = contatto.PrezzoAdulti.Value,
                    };
                    DNROC.matrimoniaddebiti.Add(addebitoEventoAdulto);
                }

                #endregion


                #region Addebiti Bambini
                // Same rule for children: NumeroBambini is the quantity and PrezzoBambini the
                // value, and a missing price stops the method before any save.
                if (obvitix.IdAddebitoEventoBambino.HasValue == true && nuovoEvento.NumeroBambini.IsNullOrZero() == false)
                {
                    if (contatto.PrezzoBambini.HasValue == false)
                    {
                        System.Windows.MessageBox.Show("Prezzo bambini non impostato");
                        return null;
                    }


                    matrimoniaddebiti addebitoEventoBambini = new()
                    {
                        matrimonieventi = nuovoEvento,
                        DataInizio = Data,
                        DataFine = Data,
                        IdServizio = obvitix.IdAddebitoEventoBambino.Value,
                        Quantita = nuovoEvento.NumeroBambini.Value,
                        Valore = contatto.PrezzoBambini.Value,
                    };
                    DNROC.matrimoniaddebiti.Add(addebitoEventoBambini);
                }
                #endregion
                #region Testo Nota Contratto
                // The note is added only when InfoGlobali.LicenzaUso equals one of the two codes
                // checked here. The children line uses the contact's price when set and a fixed
                // amount otherwise.
                if (InfoGlobali.LicenzaUso == "862" || InfoGlobali.LicenzaUso == "9999")
                {
                    // The StringBuilder starts with the heading text, and each AppendLine adds its
                    // text followed by a line break.
                    StringBuilder notaContratto = new StringBuilder("ANNOTAZIONI:");
                    notaContratto.AppendLine("IL MENU' PRESCELTO E' IN ALLEGATO");
                    notaContratto.AppendLine("");
                    if (contatto.PrezzoBambini.HasValue)
                        notaContratto.AppendLine("  - BAMBINI EURO " + contatto.PrezzoBambini.ToString() + " - ANIMAZIONE EURO 200,00");
                    else
                        notaContratto.AppendLine("  - BAMBINI EURO 50,00 - ANIMAZIONE EURO 200,00");
                    notaContratto.AppendLine("");
                    notaContratto.AppendLine("  - SERVICE AUDIO VIDEO +SIAE EURO 500,00");
                    notaContratto.AppendLine("  - NON SI ACCETTANO FIORISTI E ALLESTIMENTI DALL'ESTERNO");
                    notaContratto.AppendLine("");
                    notaContratto.AppendLine("MEL PERIODO DI ALTA STAGIONE DEI MESI DI");
                    notaContratto.AppendLine("MAGGIO - GIUGNO - LUGLIO - SETTEMBRE - DICEMBRE C'E' LA CLAUSOLA MINIMO GARANTITO ADULTI 100 cop.");
                    notaContratto.AppendLine("");
                    notaContratto.AppendLine("");
                    notaContratto.AppendLine("");
                    notaContratto.AppendLine("N.B.SI PREGA DI CONCORDARE CON LA DIREZIONE LA TIPOLOGIA DI PAGAMENTO.");
                    notaContratto.AppendLine("SI ACCETTANO SOLO ASSEGNO CIRCOLARE-CARTA DI CERDITO-BONIFICO BANCARIO");
                    notaContratto.AppendLine("ANTICIPATO.");
                    matrimoniannotazioni annotazioni = new matrimoniannotazioni();
                    annotazioni.matrimonieventi = nuovoEvento;
                    annotazioni.Nota = notaContratto.ToString();
                    DNROC.matrimoniannotazioni.Add(annotazioni);
                }
                #endregion
                // The contract number comes from the "EVENTI" numbering series and is set before
                // the event is added and saved.
                nuovoEvento.NumeroContratto = Libreria.Varie.GetNumerazione("EVENTI", 0, 0, 0, 0, "", true).ToString();
                DNROC.matrimonieventi.Add(nuovoEvento);


                // The first save inserts the event, its charges and its note. The event Id exists
                // only after this save, which is why the link to the contact is made after it.
                var res = GestioneDB.Salvadati(DNROC);
                if (res == false)
                    return null;


                foundCont.IdEvento = nuovoEvento.Id;
                // The contact's status changes only when a confirmed code is configured. IdEvento
                // is set either way.
                if (!string.IsNullOrEmpty(obvitix.CodiceConfermatoEventi))
                    foundCont.Stato = obvitix.CodiceConfermatoEventi;
                GestioneDB.Salvadati(DNROC);
                return nuovoEvento.Id;
            }
        }

        /// <summary>
        /// Returns null when no contact has this Id. Fields are copied one by one, and the
        /// structure, channel and referent descriptions are filled only when the related row is
        /// present.
        /// </summary>
        internal Contatti? GetContatto(int id)
        {
            using var DNROC = new LibreriaDBContext();
            {
                Contatti? rtn = null;
                var query = DNROC.matrimonicontatti.Select(items => items).FirstOrDefault(x => x.Id == id);

                if (query != null)
                {
                    rtn = new Contatti();
                    rtn.Id = query.Id;
                    rtn.DataContatto = query.DataContatto;
                    rtn.DataOpzionata1 = query.DataOpzionata1;
                    rtn.DataOpzionata2 = query.DataOpzionata2;
                    rtn.DataOpzionata3 = query.DataOpzionata3;
                    rtn.Descrizione = query.Descrizione;
                    rtn.IdStruttura = query.IdStruttura;
                    if (query.strutturericettive != null)
                        rtn.Struttura = query.strutturericettive.Descrizione;
                    rtn.IdAnagrafica1 = query.IdAnagrafica1;
                    rtn.IdAnagrafica2 = query.IdAnagrafica2;
                    rtn.IdCanale = query.IdCanale;
                    if (query.canali != null)
                        rtn.Canale = query.canali.Descrizione;
                    rtn.NoteMenu = query.NoteMenu;
                    rtn.NumeroOspiti = query.NumeroOspiti;
                    rtn.PeriodoAl = query.PeriodoAl;
                    rtn.PeriodoDal = query.PeriodoDal;
                    rtn.swRitoCivile = query.swRitoCivile;
                    rtn.TipoEvento = query.TipoEvento;
                    rtn.Stato = query.Stato;
                    rtn.IdEvento = query.IdEvento;
                    if (query.anagrafica != null)
                        rtn.Referente1 = query.anagrafica.RagionprineVane;
                    if (query.anagrafica_IdAnagrafica2 != null)
                        rtn.Referente2 = query.anagrafica_IdAnagrafica2.RagionprineVane;
                }
                return rtn;
            }
        }

        /// <summary>
        /// Gathers the option dates of other contacts in the same structure whose period overlaps
        /// periodoDal..periodoAl. The contact itself is excluded by Id, and duplicate dates are
        /// kept.
        /// </summary>
        internal ObservableCollection<DateTime> GetDateOpzionate(int idcontatto, int? idStruttura, DateTime? periodoDal, DateTime? periodoAl)
        {
            using var DNROC = new LibreriaDBContext();
            {
                var rtn = new ObservableCollection<DateTime>();
                var query = DNROC.matrimonicontatti.Where(contatti => contatti.PeriodoDal <= periodoAl && contatti.PeriodoAl >= periodoDal && contatti.IdStruttura == idStruttura && contatti.Id != idcontatto);
                var results = query.Select(contatti => new { contatti.DataOpzionata1, contatti.DataOpzionata2, contatti.DataOpzionata3 });

                foreach (var result in results)
                {
                    if (result.DataOpzionata1.HasValue) rtn.Add(result.DataOpzionata1.Value);
                    if (result.DataOpzionata2.HasValue) rtn.Add(result.DataOpzionata2.Value);
                    if (result.DataOpzionata3.HasValue) rtn.Add(result.DataOpzionata3.Value);
                }

                return rtn;
            }
        }
        internal ObservableCollection<Tabelle> CaricaStati()
        {
            using var DNROC = new LibreriaDBContext();
            // Id is not set and Selezionato starts false, so the list can serve directly as a
            // status filter with nothing selected.
            return new ObservableCollection<Tabelle>(DNROC.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "STATOCONT")
                .Select(tabparams => new Tabelle
                {
                    Codice = tabparams.Codice,
                    Descrizione = tabparams.Descrizione,
                    Selezionato = false
                }));
        }

        internal ObservableCollection<Tabelle> GetTipiEventi()
        {
            // Returns the cached list loaded in the constructor, not a fresh query.
            return tipieventi;
        }
        /// <summary>
        /// Counts clashes for this contact's option dates. Other contacts sharing any of its dates
        /// in any slot are counted, plus events on those dates as filtered below. For example,
        /// options on 5 and 12 June, another contact with an option on 12 June and one event on 5
        /// June give 2. Any non-zero result means at least one clash.
        /// </summary>
        public int GetNumerodiEventiByDate(Contatti contatto)
        {
            int rtn = 0;

            string statoco = obvitix.CodiceConfermatoEventi;
            using (var DNROC = new LibreriaDBContext())
            {
                rtn += DNROC.matrimonicontatti.Where(contatti =>
        ((contatti.DataOpzionata1 != null && (contatti.DataOpzionata1 == contatto.DataOpzionata1 || contatti.DataOpzionata1 == contatto.DataOpzionata2 || contatti.DataOpzionata1 == contatto.DataOpzionata3)) ||
        (contatti.DataOpzionata2 != null && (contatti.DataOpzionata2 == contatto.DataOpzionata1 || contatti.DataOpzionata2 == contatto.DataOpzionata2 || contatti.DataOpzionata2 == contatto.DataOpzionata3)) ||
        (contatti.DataOpzionata3 != null && (contatti.DataOpzionata3 == contatto.DataOpzionata1 || contatti.DataOpzionata3 == contatto.DataOpzionata2 || contatti.DataOpzionata3 == contatto.DataOpzionata3)))
        && contatti.Id != contatto.Id).Count();
                rtn += DNROC.matrimonieventi.Where(eventi => (contatto.DataOpzionata1 != null && eventi.DataEvento == contatto.DataOpzionata1) ||
    (contatto.DataOpzionata2 != null && eventi.DataEvento == contatto.DataOpzionata2) ||
    (contatto.DataOpzionata3 != null && (eventi.DataEvento == contatto.DataOpzionata3 && eventi.Stato == statoco))).Count();
            }
            return rtn;
        }

        /// <summary>
        /// Inserts or updates a contact after filling in defaults. An empty status with any period
        /// date becomes "AP". An empty description is built from the event type description
        /// followed by both referents with no separator, so type X with referents Y and Z gives
        /// XYZ. A clash may then move the contact to the waiting list.
        /// </summary>
        public void AggiornaContatto(Contatti contatto)
        {
            using var DNROC = new LibreriaDBContext();
            {
                if (string.IsNullOrEmpty(contatto.Stato))
                {
                    if (contatto.PeriodoDal.HasValue || contatto.PeriodoAl.HasValue)
                        contatto.Stato = "AP";
                }
                if (string.IsNullOrWhiteSpace(contatto.Descrizione))
                {
                    // TipoEvento must match a code in tipieventi for the description to be built.
                    contatto.Descrizione = tipieventi.FirstOrDefault(x => x.Codice == contatto.TipoEvento).Descrizione;
                    contatto.Descrizione += contatto.Referente1;
                    contatto.Descrizione += contatto.Referente2;
                }

                // The clash check runs only when at least one option date is set. The prompt
                // appears only when a waiting-list code is configured, and a No answer keeps the
                // current status and still saves.
                if ((contatto.DataOpzionata1.HasValue || contatto.DataOpzionata2.HasValue || contatto.DataOpzionata3.HasValue)
                    && GetNumerodiEventiByDate(contatto) != 0)
                {
                    if (!string.IsNullOrEmpty(obvitix.CodiceListaAttesaEventi))
                    {
                        var result = System.Windows.MessageBox.Show("Alcune date opzionate non sono al momento disponibili, inserisco il contatto in lista d'attesa", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo);
                        if (result == MessageBoxResult.Yes)
                            contatto.Stato = obvitix.CodiceListaAttesaEventi;
                    }
                }


                // An Id of 0, or any Id not found in the table, creates a new row instead of
                // updating one.
                var found = DNROC.matrimonicontatti.FirstOrDefault(x => x.Id == contatto.Id);
                if(found == null)
                {
                    found = new matrimonicontatti();
                    DNROC.matrimonicontatti.Add(found);
                }
                GestioneDB.CopiaProprieta(contatto,found);
                GestioneDB.Salvadati(DNROC);
                // A new contact gets bridator database Id only after the save, so the Id is copied back
                // to the caller's object.
                if (contatto.Id==0)
                    contatto.Id = found.Id;
            }
        }

        public ObservableCollection<Tabelle> GetSaleStruttura(int idstruttura)
        {
            using var DNROC = new LibreriaDBContext();
            // Only resources whose type is "R" and that belong to the given structure are
            // returned, as Tabelle with Id and Descrizione.
            return new ObservableCollection<Tabelle>(DNROC.risorse.Where(sale => sale.tipologierisorse.Tipo == "R" && sale.IdStrutturaRicettiva == idstruttura).Select(sale => new Tabelle
            {
                Id = sale.Id,
                Descrizione = sale.Descrizione,
            }));
        }

        /// <summary>
        /// History rows are deleted and saved before the contact row is removed, so no history
        /// stays pointing at a missing contact. History is deleted even when the contact itself is
        /// not found, and a linked event is left untouched.
        /// </summary>
        public void CancellaContatto(Contatti contatto)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // The Ids are collected first, and then each row is loaded and removed by Id
                // within the same context.
                var idStoriciCancellare = DNROC.matrimonicontattistorico.Where(storico => storico.IdContatto == contatto.Id)
                    .Select(storico => storico.Id).ToList();
                if(idStoriciCancellare.Count() > 0)
                {
                    foreach(var idstorico in idStoriciCancellare)
                    {
                        var storicoDaCancellare = DNROC.matrimonicontattistorico.FirstOrDefault(x => x.Id == idstorico);
                        if (storicoDaCancellare != null)
                            DNROC.Remove(storicoDaCancellare);
                    }
                    DNROC.SaveChanges();
                }

                var foundCont = DNROC.matrimonicontatti.FirstOrDefault(x => x.Id == contatto.Id);
                if (foundCont != null)
                {
                    DNROC.Remove(foundCont);
                    DNROC.SaveChanges();
                }
            }
        }
    }
}
