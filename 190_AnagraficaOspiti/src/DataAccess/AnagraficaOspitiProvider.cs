/*
 * Loads three reference lists (arrangements, payment types and price lists) once, when the
 * provider is built, and keeps them in memory for the getters. Every other method opens its own
 * short-lived database context per call. Those methods search guests who have bookings, insert or
 * update a guest, delete one, find a guest's family or fellow guests, and add up charges per
 * department and year over a set of bookings.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace AnagraficaOspiti.DataAccess
{
    public partial class AnagraficaOspitiProvider
    {
        /// <summary>
        /// Only the constructor fills these collections, and they are never reloaded. The getters
        /// hand out these same instances, so a caller that edits one changes what every later
        /// getter call returns.
        /// </summary>
        ObservableCollection<Model.Listini> ListaListini = new ObservableCollection<Model.Listini>();
        ObservableCollection<Model.Arrangiamenti> ListaArrangiamenti = new ObservableCollection<Model.Arrangiamenti>();
        ObservableCollection<Model.Tipiincassi> ListaTipiincassi = new ObservableCollection<Model.Tipiincassi>();

        /// <summary>
        /// Runs its queries in the constructor with no error handling, so a database error here
        /// stops the provider from being created. Only articles whose htlTipoServizio is "A" become
        /// arrangements, sorted by Codice. Payment types and price lists are copied in the order
        /// the database returns them.
        /// </summary>
        public AnagraficaOspitiProvider()
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (articoli item in DNROC.articoli.OrderBy(z => z.Codice).Where(z => z.htlTipoServizio == "A"))
                {
                    Model.Arrangiamenti read = new Model.Arrangiamenti
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione
                    };
                    ListaArrangiamenti.Add(read);
                }

                foreach (tipiincassi item in DNROC.tipiincassi)
                {
                    Model.Tipiincassi read = new Model.Tipiincassi();
                    // GestioneDB.CopiaProprieta fills the new model object from the entity, so the
                    // model type decides which values are carried over.
                    GestioneDB.CopiaProprieta(item, read);
                    ListaTipiincassi.Add(read);
                }

                foreach (ctrhotel item in DNROC.ctrhotel)
                {
                    Model.Listini read = new Model.Listini();
                    GestioneDB.CopiaProprieta(item, read);
                    ListaListini.Add(read);
                }
            }
        }

        /// <summary>
        /// Builds one query that projects each guest with two counts: the bookings that name it and
        /// the booking-component rows that name it. It keeps only guests with at least one of
        /// either and whose TipoSoggetto marks a natural person. Rows come back ordered by
        /// RagionprineVane.
        /// </summary>
        ObservableCollection<Model.Anagrafica> CaricaAnagraficaOspiti(string txtFiltro)
        {
            ObservableCollection<Model.Anagrafica> ListaAnagraficaOspiti = new ObservableCollection<Model.Anagrafica>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var ListaStorico = DNROC.anagrafica.OrderBy(Tana => Tana.RagionprineVane).Select(Tana => new
                {
                    Id = Tana.Id,
                    RagionprineVane = Tana.RagionprineVane,
                    Cognome = Tana.Cognome,
                    Nome = Tana.Nome,
                    DataNascita = Tana.DataNascita,
                    TipoSoggetto = Tana.TipoSoggetto,
                    Veicolo = Tana.Veicolo,
                    VeicoloTarga = Tana.VeicoloTarga,
                    IndirizzoEmail = Tana.IndirizzoEmail,
                    Prenotazioni = DNROC.prenotazioni.Count(z => z.IdAnagrafica == Tana.Id),
                    Componenti = DNROC.prenotazionicomponenti.Count(z => z.IdAnagrafica == Tana.Id)
                });
                // A null or empty filter leaves the query unfiltered. Otherwise the match is a
                // case-insensitive substring, because both sides are lowered: "ros" matches
                // "Rossi" and "De Rosa".
                if (!string.IsNullOrEmpty(txtFiltro))
                    ListaStorico = ListaStorico.Where(z => z.RagionprineVane.ToLower().Contains(txtFiltro.ToLower()));
                // The count condition is composed into the query before it is enumerated. A guest
                // with 0 bookings and 0 components is skipped, while 0 bookings and 2 components
                // is kept.
                foreach (var item in ListaStorico.Where(x => x.Prenotazioni != 0 || x.Componenti != 0))
                {
                    // This check runs in memory on each row that is read. Guests that fail it are
                    // read but silently dropped, so the result can be shorter than the number of
                    // rows the query matched.
                    if (GestioneAnagrafica.Varie.PersonaFisica(item.TipoSoggetto))
                    {
                        Model.Anagrafica AnagraficaOspiti = new Model.Anagrafica
                        {
                            Id = item.Id,
                            RagionprineVane = item.RagionprineVane,
                            Cognome = item.Cognome,
                            Nome = item.Nome,
                            DataNascita = item.DataNascita,
                            PersonaFisica = true,
                            Veicolo = item.Veicolo,
                            VeicoloTarga = item.VeicoloTarga,
                            IndirizzoEmail = item.IndirizzoEmail
                        };
                        ListaAnagraficaOspiti.Add(AnagraficaOspiti);
                    }
                }
            }
            return ListaAnagraficaOspiti;
        }

        /// <summary>
        /// Each call runs a fresh query and returns a new collection, unlike the reference-list
        /// getters.
        /// </summary>
        public ObservableCollection<Model.Anagrafica> GetAnagraficaOspiti(string txtFiltro)
        {
            return CaricaAnagraficaOspiti(txtFiltro);
        }

        public ObservableCollection<Model.Listini> GetListini()
        {
            return ListaListini;
        }

        public ObservableCollection<Model.Arrangiamenti> GetArrangiamenti()
        {
            return ListaArrangiamenti;
        }

        public ObservableCollection<Model.Tipiincassi> GetTipiincassi()
        {
            return ListaTipiincassi;
        }

        /// <summary>
        /// Works as an upsert keyed on Id. If no row has that Id (for example a new guest whose Id
        /// is still 0), it creates and adds a new entity. It then copies the model's properties
        /// onto the entity and saves.
        /// </summary>
        public void Aggiorna(GestioneAnagrafica.Model.Anagrafica TAnagraficaOspiti)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                anagrafica DRec = DNROC.anagrafica.FirstOrDefault(z => z.Id == TAnagraficaOspiti.Id);
                if (DRec == null)
                {
                    DRec = new anagrafica();
                    DNROC.anagrafica.Add(DRec);
                }
                GestioneDB.CopiaProprieta(TAnagraficaOspiti, DRec);
                DNROC.SaveChanges();
                // After SaveChanges the key generated by the database is on DRec. Copying it back
                // means the next Aggiorna on the same object updates that row instead of inserting
                // a second one.
                TAnagraficaOspiti.Id = DRec.Id;

            }
        }

        /// <summary>
        /// Returns true only when the guest exists and the delete is saved. It returns false when
        /// no row has that Id, and also when saving throws, in which case the error is shown in a
        /// message box and not rethrown.
        /// </summary>
        public bool Cancella(GestioneAnagrafica.Model.Anagrafica TAnagraficaOspiti)
        {
            bool Ritorno = false;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                anagrafica ADB = DNROC.anagrafica.FirstOrDefault(z => z.Id == TAnagraficaOspiti.Id);
                if (ADB != null)
                {
                    DNROC.Remove(ADB);
                    try
                    {
                        DNROC.SaveChanges();
                        Ritorno = true;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.InnerException.Message.ToString(), Libreria.InfoGlobali.TitoloMessaggio);
                    }
                }
            }
            return Ritorno;
        }

        /// <summary>
        /// The guest's own family comes from PrendiFamiliari. Only when that list is empty does the
        /// method look the guest up as a family member.
        /// </summary>
        internal ObservableCollection<GestioneAnagrafica.Model.Anagrafica> CercaFamiliari(int idanagrafica)
        {
            ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagraficaOspiti = PrendiFamiliari(idanagrafica);
            // When the guest has no family of bridator own, it may be a member of someone else's
            // family; the family head's list is then returned instead.
            if (ListaAnagraficaOspiti.Count() == 0)
                using (LibreriaDBContext DNROC = new LibreriaDBContext())
                {
                    // Only the first link naming this guest as a member is used, so a guest linked
                    // under several heads yields just one head's family.
                    anagraficafamiliari aff = DNROC.anagraficafamiliari.FirstOrDefault(x => x.IdAnagraficaFamiliare == idanagrafica);
                    if (aff != null)
                        ListaAnagraficaOspiti = PrendiFamiliari(aff.IdAnagrafica);
                }
            return ListaAnagraficaOspiti;
        }

        /// <summary>
        /// Collects every other guest who shares a booking with this one, across all detail rows of
        /// each such booking. For example, if guest 5 is in booking details A (guests 5 and 7) and
        /// B (guests 7 and 9), the result is guests 7 and 9. Component rows with no guest are
        /// excluded in the query.
        /// </summary>
        internal ObservableCollection<GestioneAnagrafica.Model.Anagrafica> CercaCollegati(int idanagrafica)
        {
            ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagraficaOspiti = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.prenotazionicomponenti.Where(dati => dati.IdAnagrafica == idanagrafica)
                    .Select(dati => new
                    {
                        idprenotazione = dati.prenotazionidettaglio.prenotazioni.Id,
                        dettagli = dati.prenotazionidettaglio.prenotazioni.prenotazionidettaglio.Select(dett => new
                        {
                            dettaglio = dett,
                            componenti = DNROC.prenotazionicomponenti.Join
                            (
                                DNROC.anagrafica,
                                comp => comp.IdAnagrafica,
                                Tanag => Tanag.Id,
                                (comp, Tanag) => new { comp, Tanag }
                            )
                            .Where(x => x.comp.IdPrenotazioniDettaglio == dett.Id && x.comp.IdAnagrafica != null && x.comp.IdAnagrafica != idanagrafica)
                            .Select(x => new { componente = x.comp, anagrafica = x.Tanag })
                            .ToList()
                        })
                    })
                    )
                {
                    foreach (var dett in item.dettagli)
                    {
                        foreach (var itemc in dett.componenti)
                        {
                            // Deduplicates by guest Id. The same guest can appear in several
                            // details, and the outer loop can visit one booking more than once
                            // when this guest sits in several of its details.
                            GestioneAnagrafica.Model.Anagrafica read = ListaAnagraficaOspiti.FirstOrDefault(x => x.Id == itemc.anagrafica.Id);
                            if (read == null)
                            {
                                read = new Model.Anagrafica();
                                GestioneDB.CopiaProprieta(itemc.anagrafica, read);
                                ListaAnagraficaOspiti.Add(read);
                            }
                        }
                    }
                }
            }
            return ListaAnagraficaOspiti;
        }

        /// <summary>
        /// Sums charges over all the given bookings into one list keyed by department and year of
        /// the charge date, so totals from different bookings are combined. Charges whose Addebito
        /// is "A" are excluded. Durata is the whole number of days from the booking's DataInizio to
        /// its DataFine.
        /// </summary>
        internal ObservableCollection<Model.AnalisiAddebiti> CaricaAnalisiAddebiti(ObservableCollection<Model.Prenotazioni> listaStorico)
        {
            ObservableCollection<Model.AnalisiAddebiti> ListaAddebiti = new ObservableCollection<Model.AnalisiAddebiti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var itemstorico in listaStorico)
                {
                    var ListaDiQuery = DNROC.addebiti.Where(Tadd => Tadd.prenotazionicomponenti.prenotazionidettaglio.IdPrenotazione == itemstorico.Id && Tadd.Addebito != "A")
                    .Select(Tadd => new
                    {
                        addebito = Tadd,
                        reparto = Tadd.reparti.Descrizione,
                        tiporeparto = Tadd.reparti.TipoProduzione,
                        durata = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.DataFine.Subtract(Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.DataInizio).Days
                    }).ToList();

                    foreach (var item in ListaDiQuery)
                    {
                        // Linear search on the key built so far. The same department charged in 2
                        // different years produces 2 separate rows.
                        Model.AnalisiAddebiti read = ListaAddebiti.FirstOrDefault(x => x.IdReparto == item.addebito.IdReparto && x.Anno == item.addebito.DataAddebito.Value.Year);
                        if (read == null)
                        {
                            read = new Model.AnalisiAddebiti
                            {
                                Anno = item.addebito.DataAddebito.Value.Year,
                                IdReparto = item.addebito.IdReparto,
                                Reparto = item.reparto,
                            };
                            ListaAddebiti.Add(read);
                        }

                        // The net line amount is (Valore - Sconto) * Quantita. For example, Valore
                        // 50, Sconto 5 and Quantita 2 add 90 to the department-year total.
                        read.Importo += (item.addebito.Valore - item.addebito.Sconto) * item.addebito.Quantita;
                        // Stay length is added only for departments whose production type is 1,
                        // and once per charge row, so several such charges on one booking add bridator
                        // length several times.
                        if (item.tiporeparto == 1)
                            read.Giorni += item.durata;
                    }
                }
            }
            return ListaAddebiti;
        }
    }
}
