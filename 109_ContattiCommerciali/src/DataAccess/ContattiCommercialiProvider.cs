/*
 * Loads technicians and anagrafica into in-memory caches when the provider is built, and reads the
 * state and type tables when its fields are set up. CaricaDatiContattiCommerciali queries
 * negotiations with optional filters and maps each row, with its contacts, onto the model classes.
 * Related rows are resolved against those caches, so results share the cached instances. Each save
 * or delete opens its own LibreriaDBContext and calls SaveChanges before returning. Keys the
 * database assigns are copied back onto the caller's objects, so later calls update rows instead
 * of adding them. A negotiation must be saved before contacts can be attached to it.
 */
using ContattiCommerciali.Model;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace ContattiCommerciali.DataAccess
{
    public class ContattiCommercialiProvider
    {
        /// <summary>
        /// LTecnici and LAnagrafica are filled once by the constructor. After that, only
        /// AggiornaAnagrafe adds to them, so rows added to the database any other way stay unknown
        /// to this provider.
        /// </summary>
        ObservableCollection<Tecnici> LTecnici = new ObservableCollection<Tecnici>();
        ObservableCollection<Anagrafica> LAnagrafica = new ObservableCollection<Anagrafica>();
        /// <summary>
        /// Both tables are read while the fields are initialised, ordered by code, and are never
        /// reloaded.
        /// </summary>
        ObservableCollection<Tabelle> LStati = GestoreTabelle.GetTabelle(16, OrdineTabelle.Codice);
        ObservableCollection<Tabelle> LTipi = GestoreTabelle.GetTabelle(18, OrdineTabelle.Codice);
        ObservableCollection<ContattiCommerciali.Model.ContattiCommerciali> LContattiCommerciali = new ObservableCollection<ContattiCommerciali.Model.ContattiCommerciali>();
        public ContattiCommercialiProvider()
        {
            // The lookup helpers used while mapping query results search these caches, so the
            // caches must be filled before any query runs.
            CaricaDati();
        }



        void CaricaDati()
        {
            using (var ctx = new LibreriaDBContext())
            {
                // The Include brings each technician's anagrafica along, because its Id and
                // RagionprineVane are read in the loop. Every technician therefore needs a linked
                // anagrafica.
                foreach (Libreria.Model.tecnici tecnici in ctx.tecnici.Include("anagrafica"))
                {
                    Tecnici t = new Tecnici();
                    t.Id = tecnici.Id;
                    t.Descrizione = tecnici.anagrafica.RagionprineVane;
                    t.IdAnagrafica = tecnici.anagrafica.Id;
                    LTecnici.Add(t);
                }

                foreach (Libreria.Model.anagrafica anagrafica in ctx.anagrafica)
                {
                    Anagrafica t = new Anagrafica();
                    // NumeroTelefono1 maps to Telefono, NumeroFax to Fax and SitoInternet to
                    // IndirizzoWeb. AggiornaAnagrafe writes the same mapping back.
                    t.Id = anagrafica.Id;
                    t.RagionprineVane = anagrafica.RagionprineVane;
                    t.Telefono = anagrafica.NumeroTelefono1;
                    t.Fax = anagrafica.NumeroFax;
                    t.IndirizzoWeb = anagrafica.SitoInternet;
                    t.IndirizzoEmail = anagrafica.IndirizzoEmail;
                    
                    LAnagrafica.Add(t);
                }
            }
            
        }

        /// <summary>
        /// Each filter narrows the query only when its argument is set. Every call returns a new
        /// collection, which is empty when nothing matches.
        /// </summary>
        public ObservableCollection<ContattiCommerciali.Model.ContattiCommerciali>  CaricaDatiContattiCommerciali(Anagrafica AnagrafeFiltro, DateTime? DataInizioFiltro, DateTime? DataFineFiltro, Tecnici TecnicoFiltro, Libreria.GestioneTabelle.Tabelle TipoFiltro, Libreria.GestioneTabelle.Tabelle StatoFiltro, Boolean VisitaFiltro, Boolean DimostrazioneFiltro, Boolean TelefonataFiltro, Boolean OffertaFiltro, Boolean DocumentazioneFiltro, bool AltroFiltro)
        {
            ObservableCollection<Model.ContattiCommerciali> LContatti = new ObservableCollection<Model.ContattiCommerciali>();


            using (var ctx = new LibreriaDBContext())
            {
                // Includes are needed because the loop reads anagrafica.Id, tecnici.Id and the
                // contatti list with each contact's tecnici.Id after the query, with lazy loading not assumed.
                IQueryable<Libreria.Model.trattative> trattative = ctx.trattative.Include("contatti.tecnici").Include("tecnici").Include("anagrafica");

                // An Id of 0 means "any", the same as null, for the anagrafica, technician, type
                // and state filters.
                if (AnagrafeFiltro != null && AnagrafeFiltro.Id != 0)
                    trattative = trattative.Where(z => z.anagrafica.Id == AnagrafeFiltro.Id);
                // Both date bounds are inclusive, and either may be left out. With only a start
                // date, the query returns every negotiation from that date on.
                if (DataInizioFiltro != null)
                    trattative = trattative.Where(z => z.DataContatto >= DataInizioFiltro);
                if (DataFineFiltro != null)
                    trattative = trattative.Where(z => z.DataContatto <= DataFineFiltro);
                if (TecnicoFiltro != null && TecnicoFiltro.Id != 0)
                    trattative = trattative.Where(z => z.tecnici.Id == TecnicoFiltro.Id);
                // Whether the filter applies depends on a non-zero Id, but the comparison is
                // between the stored code and Codice.
                if (TipoFiltro != null && TipoFiltro.Id != 0)
                    trattative = trattative.Where(z => z.Tipo == TipoFiltro.Codice);
                if (StatoFiltro != null && StatoFiltro.Id != 0)
                    trattative = trattative.Where(z => z.Stato == StatoFiltro.Codice);
                // A false flag adds no filter; it does not require the flag to be false. True
                // flags combine with AND: Visita and Offerta both true keep only rows that have
                // both flags set.
                if (VisitaFiltro == true)
                    trattative = trattative.Where(z => z.FlagVisita == true);
                if (DimostrazioneFiltro == true)
                    trattative = trattative.Where(z => z.FlagDimostrazione == true);
                if (TelefonataFiltro == true)
                    trattative = trattative.Where(z => z.FlagTelefonata == true);
                if (OffertaFiltro == true)
                    trattative = trattative.Where(z => z.FlagOfferta == true);
                if (DocumentazioneFiltro == true)
                    trattative = trattative.Where(z => z.FlagDocumentazione == true);
                // Any non-null Altro passes this filter, an empty string included.
                if (AltroFiltro == true)
                    trattative = trattative.Where(z => z.Altro != null);

                // The combined query runs against the database only when this loop enumerates it.
                foreach (Libreria.Model.trattative tr in trattative)
                {
                    Model.ContattiCommerciali contattiCommerciali = new Model.ContattiCommerciali();
                    contattiCommerciali.Id = tr.Id;
                    // Related rows become cached objects, looked up by Id or code, so a value
                    // missing from a cache becomes null. tr.anagrafica and tr.tecnici are read
                    // directly, so each negotiation needs both.
                    contattiCommerciali.Anagrafica = GetAnagrafica(tr.anagrafica.Id);
                    contattiCommerciali.Descrizione = tr.Descrizione;
                    contattiCommerciali.Tipo = GetTipo(tr.Tipo);
                    contattiCommerciali.Segnalatore = tr.Segnalatore;
                    contattiCommerciali.Tecnico = GetTecnico(tr.tecnici.Id);
                    contattiCommerciali.Stato = GetStato(tr.Stato);
                    contattiCommerciali.DataContatto = tr.DataContatto;
                    contattiCommerciali.FlagTelefonata = tr.FlagTelefonata;
                    contattiCommerciali.FlagVisita = tr.FlagVisita;
                    contattiCommerciali.FlagDimostrazione = tr.FlagDimostrazione;
                    contattiCommerciali.FlagDocumentazione = tr.FlagDocumentazione;
                    contattiCommerciali.FlagOfferta = tr.FlagOfferta;
                    contattiCommerciali.Altro = tr.Altro;
                    contattiCommerciali.Opportunita = tr.Opportunita;
                    contattiCommerciali.Relazioni = tr.Relazioni;
                    contattiCommerciali.Valutazioni = tr.Valutazioni;
                    // Each negotiation gets its own contact list. Each contact's technician is
                    // resolved from the cache in the same way.
                    ObservableCollection<Contatti> LContat = new ObservableCollection<Contatti>();
                    List<contatti> LCont = tr.contatti.ToList();
                    foreach (contatti c in LCont)
                    {
                        Contatti con = new Contatti();
                        con.Id = c.Id;
                        con.Data = c.Data;
                        con.Descrizione = c.Descrizione;
                        con.Tecnico = GetTecnico(c.tecnici.Id);
                        LContat.Add(con);
                    }
               
                    contattiCommerciali.Contatti = LContat;                    
                    LContatti.Add(contattiCommerciali);
                }
            }
            return LContatti;
        }

        public ObservableCollection<Tecnici> GetTecnici()
        {
            // Returns the cached collection itself, so AggiornaAnagrafe-style additions are seen
            // by anyone holding it.
            return LTecnici;
        }

        /// <summary>
        /// A linear search of the cache that returns null when no Id matches, for example for Id 0.
        /// </summary>
        public Tecnici GetTecnico(int id)
        {
            return LTecnici.FirstOrDefault(z => z.Id == id);
        }

        public ObservableCollection<Anagrafica> GetAnagrafiche()
        {
            return LAnagrafica;
        }
        public Anagrafica GetAnagrafica(int Id)
        {
            return LAnagrafica.FirstOrDefault(z => z.Id == Id);
        }
        public ObservableCollection<Tabelle> GetStati()
        {
            return LStati;
        }

        /// <summary>
        /// Matches on Codice, the value stored in trattative.Stato. An unknown or null code returns
        /// null.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle GetStato(string codice)
        {
            return LStati.FirstOrDefault(z => z.Codice == codice);
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTipi()
        {
            return LTipi;
        }
        /// <summary>
        /// This parameterless overload returns the same collection as GetTipi.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTipo()
        {
            return LTipi;
        }
        public Libreria.GestioneTabelle.Tabelle GetTipo(string codice)
        {
            return LTipi.FirstOrDefault(z => z.Codice == codice);
        }

        /// <summary>
        /// Deletes by Id in a context of its own. An Id that is not found removes nothing, and
        /// SaveChanges then writes nothing.
        /// </summary>
        public void CancellaCC(ContattiCommerciali.Model.ContattiCommerciali TContatto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var trattativa = ctx.trattative.FirstOrDefault(z => z.Id == TContatto.Id);

                if (trattativa != null)
                {
                    ctx.Remove(trattativa);
                }
                ctx.SaveChanges();
            }

        }

        /// <summary>
        /// Insert or update: an Id with no matching row, such as 0 for a new negotiation, adds a
        /// new row. Anagrafica, Tecnico, Tipo and Stato are all dereferenced, so none of them may
        /// be null.
        /// </summary>
        public void AggiornaCC(ContattiCommerciali.Model.ContattiCommerciali TContatto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // These lists are loaded through the same context, so the entities assigned below
                // are tracked ones. An Id not found in them leaves that relation null.
                List<anagrafica> LAnagrafiche = ctx.anagrafica.ToList();
                List<tecnici> LTecnici = ctx.tecnici.ToList();
                var trattativa = ctx.trattative.FirstOrDefault(z => z.Id == TContatto.Id);

                if (trattativa == null)
                {
                    trattativa = new trattative();
                    ctx.trattative.Add(trattativa);
                }

                trattativa.anagrafica = LAnagrafiche.FirstOrDefault(z => z.Id == TContatto.Anagrafica.Id);
                trattativa.tecnici = LTecnici.FirstOrDefault(z => z.Id == TContatto.Tecnico.Id);
                trattativa.Descrizione = TContatto.Descrizione;
                trattativa.Tipo = TContatto.Tipo.Codice;
                trattativa.Segnalatore = TContatto.Segnalatore;
                trattativa.Stato = TContatto.Stato.Codice;
                trattativa.DataContatto = TContatto.DataContatto;
                trattativa.FlagTelefonata = TContatto.FlagTelefonata;
                trattativa.FlagVisita = TContatto.FlagVisita;
                trattativa.FlagDimostrazione = TContatto.FlagDimostrazione;
                trattativa.FlagDocumentazione = TContatto.FlagDocumentazione;
                trattativa.FlagOfferta = TContatto.FlagOfferta;
                trattativa.Altro = TContatto.Altro;
                trattativa.Opportunita = TContatto.Opportunita;
                trattativa.Relazioni = TContatto.Relazioni;
                trattativa.Valutazioni = TContatto.Valutazioni;

                ctx.SaveChanges();
                // Copying the key back makes the next call with this object update the same row.
                // AggiornaContatto also reads this Id to link contacts.
                TContatto.Id = trattativa.Id;
            }

        }

        /// <summary>
        /// Inserts or updates ContattoCorrente, which must be set, and attaches it to the
        /// negotiation whose Id is TContatto.Id.
        /// </summary>
        public void AggiornaContatto(ContattiCommerciali.Model.ContattiCommerciali TContatto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                List<trattative> LTrattative = ctx.trattative.ToList();
                List<tecnici> LTecnici = ctx.tecnici.ToList();

                var contatto = ctx.contatti.FirstOrDefault(z => z.Id == TContatto.ContattoCorrente.Id);

                if (contatto == null)
                {
                    contatto = new contatti();
                    ctx.contatti.Add(contatto);
                }


                contatto.trattative = LTrattative.FirstOrDefault(z => z.Id == TContatto.Id);
                contatto.Data = TContatto.ContattoCorrente.Data;
                contatto.Descrizione = TContatto.ContattoCorrente.Descrizione;
                // The contact's technician is taken from the negotiation's Tecnico, not from
                // ContattoCorrente.Tecnico.
                contatto.tecnici = LTecnici.FirstOrDefault(z => z.Id == TContatto.Tecnico.Id);
                ctx.SaveChanges();
                // Writing the Id back lets later saves, or CancellaContatto, address the same row.
                TContatto.ContattoCorrente.Id = contatto.Id;
            }

        }
        /// <summary>
        /// Removes the contatti row whose Id matches ContattoCorrente. A missing row leaves the
        /// database unchanged.
        /// </summary>
        public void CancellaContatto(ContattiCommerciali.Model.ContattiCommerciali TContatto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var contatto = ctx.contatti.FirstOrDefault(z => z.Id == TContatto.ContattoCorrente.Id);

                if (contatto != null)
                {
                    ctx.Remove(contatto);
                }
                ctx.SaveChanges();
            }

        }
        /// <summary>
        /// Inserts or updates by Id, using the same column mapping that CaricaDati reads.
        /// </summary>
        public void AggiornaAnagrafe(ContattiCommerciali.Model.Anagrafica TAnagrafica)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var Anagrafe = ctx.anagrafica.FirstOrDefault(z => z.Id == TAnagrafica.Id);

                if (Anagrafe == null)
                {
                    Anagrafe = new anagrafica();
                    ctx.anagrafica.Add(Anagrafe);
                }
                
                Anagrafe.RagionprineVane= TAnagrafica.RagionprineVane;
                Anagrafe.NumeroTelefono1= TAnagrafica.Telefono;
                Anagrafe.NumeroFax= TAnagrafica.Fax;
                Anagrafe.SitoInternet= TAnagrafica.IndirizzoWeb;
                Anagrafe.IndirizzoEmail= TAnagrafica.IndirizzoEmail;
                // TipoSoggetto is written with this fixed code on every save, whether it inserts
                // or updates.
                Anagrafe.TipoSoggetto = "02";

                ctx.SaveChanges();
                TAnagrafica.Id = Anagrafe.Id;
                // The caller's object is appended to the cache, so GetAnagrafica can resolve it
                // when later query results are mapped.
                LAnagrafica.Add(TAnagrafica);

            }

        }


    }
}
