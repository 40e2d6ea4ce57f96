/*
 * Reads and writes guest registration records (schedeps rows) for accommodation facilities. Each
 * method opens its own short-lived LibreriaDBContext, so no tracked entity survives between calls.
 * GetOspitiDaRegistrare lists the day's arrivals that have no scheda yet. AggiornaDati saves their
 * registry data, and RegistraScheda then groups them under one shared Progressivo. CaricaSchede
 * rebuilds those groups for display, AggiornaInvio flags them as sent and CancellaScheda deletes a
 * whole group. Other methods load lookup lists (municipalities, structures, tax exemptions), check
 * presence, documents and stay length, and post daily parking charges.
 */
using SchedeNotifica.Model;
using Libreria.DataContext;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.DataAccess;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Data;
using System.Data.Common;

namespace SchedeNotifica.DataAccess
{
    public class SchedeNotificaProvider
    {

        ObservableCollection<Tipologierisorse> listatipologie = new ObservableCollection<Tipologierisorse>();
        ObservableCollection<Risorse> listacamere = new ObservableCollection<Risorse>();
        ObservableCollection<Servizi> listaservizi = new ObservableCollection<Servizi>();
        ObservableCollection<Reparti> listareparti = new ObservableCollection<Reparti>();

        public SchedeNotificaProvider()
        {
        }

        /// <summary>
        /// Returns the guests to register for a structure on a date. A guest qualifies when it is
        /// present, its booking detail arrives on dataodierna, it has no schedeps row yet, and its
        /// booking's swNR is null or false. Guests without a room in idstruttura are dropped, and
        /// the result is sorted by room code and then by component Id.
        /// </summary>
        internal ObservableCollection<Prenotazionicomponenti> GetOspitiDaRegistrare(int idstruttura, DateTime dataodierna)
        {
            ObservableCollection<Prenotazionicomponenti> ListaOspiti = new ObservableCollection<Prenotazionicomponenti>();
            ListaOspiti.Clear();

            using (var _context = new LibreriaDBContext())
            {
                // The query does not filter by structure. Structure and room-date matching happen
                // in memory below, over the nested camere projection loaded with each component.
                var Tlista = from Tcomp in _context.prenotazionicomponenti
                             where Tcomp.swPresente == true && Tcomp.prenotazionidettaglio.DataArrivo == dataodierna &&
                             Tcomp.schedeps.Count() == 0 &&
                             (Tcomp.prenotazionidettaglio.prenotazioni.swNR == null || Tcomp.prenotazionidettaglio.prenotazioni.swNR == false)
                             select new { componente = Tcomp, dettaglio = Tcomp.prenotazionidettaglio, prenotazione = Tcomp.prenotazionidettaglio.prenotazioni, anagrafica = Tcomp.anagrafica, camere = from Tpcr in Tcomp.prenotazionicomponentirisorse select new { prerisorsa = Tpcr.prenotazionirisorse, risorsa = Tpcr.prenotazionirisorse.risorse } };
                foreach (var o in Tlista)
                {
                    Prenotazionicomponenti itemdarec = new Prenotazionicomponenti();
                    // CopiaProprieta fills the model from the entity first. The booking, detail
                    // and ZTL fields assigned below then add to or replace the copied values.
                    GestioneDB.CopiaProprieta(o.componente, itemdarec);
                    foreach (var tp in o.camere)
                    {
                        // A room counts when its resource period has no start date or starts on
                        // dataodierna, and the resource belongs to this structure. When several
                        // rooms match, each overwrites Camera, so the last one enumerated wins.
                        if ((tp.prerisorsa.DataInizio == null || tp.prerisorsa.DataInizio == dataodierna) && tp.risorsa.IdStrutturaRicettiva == idstruttura) itemdarec.Camera = tp.risorsa.Codice;
                    }
                    // The registry is reloaded through GetAnagrafica by Id, so the model gets the
                    // full GestioneAnagrafica record rather than the projected entity.
                    if (o.anagrafica != null) itemdarec.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(o.anagrafica.Id);
                    itemdarec.DescrizionePrenotazione = o.prenotazione.Descrizione;
                    itemdarec.ProgressivoPrenotazione = o.prenotazione.Progressivo;
                    itemdarec.OraArrivoPrenotazione = o.dettaglio.OraArrivo;
                    itemdarec.IdPrenotazioni = o.prenotazione.Id;
                    itemdarec.swGruppoEffettivo = o.prenotazione.swGruppoEffettivo;
                    itemdarec.DataArrivo = o.dettaglio.DataArrivo;
                    itemdarec.DataPartenza = o.dettaglio.DataPartenza;
                    itemdarec.swTassaSoggiornoPerConto = o.prenotazione.swTassaSoggiornoPerConto;
                    itemdarec.swPermessoZtl = o.componente.swPermessoZtl;

                    if(o.prenotazione.clifor != null)
                    {
                        // The customer's htlswTassaSoggiorno flag can only switch
                        // swTassaSoggiornoPerConto on. A false or null customer flag leaves the
                        // booking's value unchanged.
                        if (o.prenotazione.clifor.htlswTassaSoggiorno.GetValueOrDefault()) itemdarec.swTassaSoggiornoPerConto = true;
                    }

                    // An empty Camera means no room matched the date and structure. Such guests
                    // are left out, which also excludes arrivals lodged in other structures.
                    if (!string.IsNullOrEmpty(itemdarec.Camera)) ListaOspiti.Add(itemdarec);
                }
            }
            // Camera is a string, so the ordering is textual. For example, room "12" sorts before
            // room "9". Guests in the same room are ordered by Id.
            return new ObservableCollection<Prenotazionicomponenti>(ListaOspiti.OrderBy(o => o.Camera).ThenBy(o => o.Id));
        }

        /// <summary>
        /// Saves the registry and tax exemption of every selected component in a first pass. When
        /// swregistrafamiliari is set, it then links every other selected guest to the first one as
        /// a family member. The first element is treated as the declarant, so the list must not be
        /// empty, or indexing throws.
        /// </summary>
        internal void AggiornaDati(ObservableCollection<Prenotazionicomponenti> listaselezione, bool swregistrafamiliari)
        {
            Prenotazionicomponenti dichiarantedarec = listaselezione[0];
            using (var _context = new LibreriaDBContext())
            {
                foreach (Prenotazionicomponenti itemdarec in listaselezione)
                {
                    // First throws InvalidOperationException when the component Id no longer
                    // exists, and the whole update then stops before any save.
                    var Tlista = _context.prenotazionicomponenti.Include("anagrafica").Include("anagrafica.anagraficafamiliari").First(x => x.Id == itemdarec.Id);
                    if (itemdarec.Anagrafica != null)
                    {
                        // The Id returned by PutAnagrafica becomes the component's IdAnagrafica.
                        // This links the component to whatever registry PutAnagrafica stored.
                        Tlista.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;
                        // The residence code is refreshed here only for components that already
                        // have scheda rows. For a first registration, RegistraScheda copies
                        // ComuneLegale itself.
                        if (Tlista.schedeps.Count() != 0) Tlista.CodiceResidenzaIstat = Tlista.anagrafica.ComuneLegale;
                    }
                    Tlista.EsenzioneTassaSoggiorno = itemdarec.EsenzioneTassaSoggiorno;
                }
                // The first save commits the new IdAnagrafica values. The family pass below
                // reloads the components and needs these links already written.
                _context.SaveChanges();

                if (swregistrafamiliari)
                {
                    // Skip(1) leaves out the declarant, which must not be added as its own family
                    // member.
                    foreach (Prenotazionicomponenti itempc in listaselezione.Skip(1))
                    {
                        var pc = _context.prenotazionicomponenti.Include("anagrafica").First(x => x.Id == itempc.Id);
                        // itempc.Anagrafica is dereferenced whenever the database has a registry
                        // record. Bridator Id is synced from the database copy.
                        if (pc.anagrafica != null) itempc.Anagrafica.Id = pc.anagrafica.Id;
                    }

                    // The declarant is reloaded with its existing family links. It must have a
                    // registry, since d.anagrafica is dereferenced below.
                    var d = _context.prenotazionicomponenti.Include("anagrafica").Include("anagrafica.anagraficafamiliari").First(x => x.Id == dichiarantedarec.Id);
                    foreach (Prenotazionicomponenti itempc in listaselezione.Skip(1))
                    {
                        // Guests whose registry has no saved Id (0) cannot be linked and are
                        // skipped.
                        if (itempc.Anagrafica != null && itempc.Anagrafica.Id != 0)
                        {
                            // A guest already linked to the declarant is not added again. Calling
                            // the method twice therefore creates no duplicate links.
                            if (d.anagrafica.anagraficafamiliari.FirstOrDefault(x => x.IdAnagraficaFamiliare == itempc.Anagrafica.Id) == null)
                            {
                                anagraficafamiliari f = new anagraficafamiliari();
                                f.IdAnagraficaFamiliare = itempc.Anagrafica.Id;
                                f.Tipo = "E";
                                d.anagrafica.anagraficafamiliari.Add(f);
                            }
                        }
                    }
                    // The new family rows are committed in one save, after all members have been
                    // checked.
                    _context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns true when at least one prenotazionidocumenti row references the component Id,
        /// and false otherwise.
        /// </summary>
        internal bool EsisteDocumento(int id)
        {
            using (var _context = new LibreriaDBContext())
            {
                if(_context.prenotazionidocumenti.FirstOrDefault(x=> x.IdPrenotazioniComponenti == id) != null) return true;
            }
            return false;
        }

        /// <summary>
        /// Returns the full registry of every family member linked to the declarant's registry, in
        /// the order the links are loaded. dichiarantedaleggere.Anagrafica must be non-null.
        /// </summary>
        internal ObservableCollection<GestioneAnagrafica.Model.Anagrafica> RecuperoFamiliari(Prenotazionicomponenti dichiarantedaleggere)
        {
            ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listafamiliariletti = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>();
            anagrafica anagraficadichiarante;
            using (var _context = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no registry has that Id. An empty
                // list therefore comes back only for a registry that exists and has no family
                // links.
                anagraficadichiarante = _context.anagrafica.Include("anagraficafamiliari").First(x => x.Id == dichiarantedaleggere.Anagrafica.Id);
                if(anagraficadichiarante != null)
                {
                    foreach (anagraficafamiliari af in anagraficadichiarante.anagraficafamiliari)
                        listafamiliariletti.Add(GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(af.IdAnagraficaFamiliare));
                }
                return listafamiliariletti;
            }
        }

        /// <summary>
        /// Creates one schedeps row for each selected component. All rows share numeroscheda as
        /// Progressivo, together with the structure and each item's arrival date. The position in
        /// the list decides the lodger type: the first item is the head. For example, three guests
        /// on a group booking get 18, 20, 20, while the same three on a non-group booking get 17,
        /// 19, 19.
        /// </summary>
        internal void RegistraScheda(int idstruttura, ObservableCollection<Prenotazionicomponenti> listaselezione, int numeroscheda)
        {
            using (var _context = new LibreriaDBContext())
            {
                bool swgruppoeffettivo = false;
                int idpc = listaselezione[0].Id;
                // The group flag is read only from the first item's booking and applies to every
                // row of this scheda. A missing component leaves the flag false, so the family
                // types are used.
                var pc = _context.prenotazionicomponenti.Include("anagrafica").Include("prenotazionidettaglio").Include("prenotazionidettaglio.prenotazioni").FirstOrDefault(x => x.Id == idpc);
                if (pc != null)
                {
                    if (pc.prenotazionidettaglio.prenotazioni.swGruppoEffettivo == true) swgruppoeffettivo = true;
                }

                foreach (Prenotazionicomponenti itemdarec in listaselezione)
                {
                    var componente = _context.prenotazionicomponenti.Include("anagrafica").First(x => x.Id == itemdarec.Id);
                    // The component must have a registry, because its ComuneLegale is copied into
                    // CodiceResidenzaIstat here.
                    componente.CodiceResidenzaIstat = componente.anagrafica.ComuneLegale; // Aggiorno il luogo di residenza
                    // The ZTL flag is only ever set true here. A false value in the selection does
                    // not clear a flag already stored.
                    if(itemdarec.swPermessoZtl == true) componente.swPermessoZtl = true;

                    var _t = new schedeps();
                    _t.IdStrutturaRicettiva = idstruttura;
                    _t.Data = itemdarec.DataArrivo;
                    _t.prenotazionicomponenti = componente;
                    _t.Progressivo = numeroscheda;

                    // A single selected guest always gets type 16, whatever the booking's group
                    // flag.
                    if(listaselezione.Count() == 1) _t.TipoAlloggiato = 16; //Singolo
                    else
                    {
                        if (swgruppoeffettivo)
                        {
                            if (listaselezione.IndexOf(itemdarec) == 0) _t.TipoAlloggiato = 18; // Capogruppo
                            else _t.TipoAlloggiato = 20; // Membro gruppo
                        }
                        else
                        {
                            if (listaselezione.IndexOf(itemdarec) == 0) _t.TipoAlloggiato = 17; // Capofamiglia
                            else _t.TipoAlloggiato = 19; // Membrofamiglia
                        }
                    }
                    _context.schedeps.Add(_t);
                }
                // All rows are inserted with one SaveChanges, so the scheda is stored as a whole
                // or not at all.
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Stamps the component's ZTL permit time with the local clock and sets its flag. First
        /// throws when the Id does not exist.
        /// </summary>
        internal void AggiornaOraPermessoZtl(int idcomponente)
        {
            using (var _context = new LibreriaDBContext())
            {
                var pc = _context.prenotazionicomponenti.Include("anagrafica").First(x => x.Id == idcomponente);
                pc.DataOraPermessoZtl = DateTime.Now;
                pc.swPermessoZtl = true;
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the registry of the company with the given Id. When no company matches, an empty
        /// new Anagrafica model is returned instead of null.
        /// </summary>
        internal GestioneAnagrafica.Model.Anagrafica LeggiAzienda(short? idazienda)
        {
            GestioneAnagrafica.Model.Anagrafica anagraficaletta = new GestioneAnagrafica.Model.Anagrafica();
            using (var _context = new LibreriaDBContext())
            {
                var a = _context.aziende.Include("anagrafica").FirstOrDefault(x => x.Id == idazienda);
                if (a != null)
                    anagraficaletta = GestioneAnagraficaProvider.GetAnagrafica(a.anagrafica.Id);

                return anagraficaletta;
            }
        }

        /// <summary>
        /// Rebuilds the schede of a structure and date. Rows are grouped by Progressivo into one
        /// Schedine per value, with each group's components ordered by schedeps Id. Tlista is a
        /// deferred query, so every Select, Where and foreach over it runs a new database query
        /// inside the same context.
        /// </summary>
        internal ObservableCollection<Schedine> CaricaSchede(Strutturericettive struttura, DateTime dataarrivi)
        {
            // EP supplies DataLavoro, the working date used below to decide which schede start out
            // selected.
            Obvitix EP = VarieHotel.GetObviTix();
            int idstruttura = struttura.Id;
            ObservableCollection<Schedine> ListaSchedine = new ObservableCollection<Schedine>();

            using (var _context = new LibreriaDBContext())
            {
                var Tlista = from Tsch in _context.schedeps
                                 where Tsch.IdStrutturaRicettiva == struttura.Id &&
                                 Tsch.Data == dataarrivi
                             select new
                             {
                                 scheda = Tsch,
                                 componente = Tsch.prenotazionicomponenti,
                                 durata = (Tsch.prenotazionicomponenti.prenotazionidettaglio.DataPartenza - Tsch.prenotazionicomponenti.prenotazionidettaglio.DataArrivo).Days,
                                 dettaglio = Tsch.prenotazionicomponenti.prenotazionidettaglio,
                                 prenotazione = Tsch.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                 anagrafica = Tsch.prenotazionicomponenti.anagrafica,
                                 clifor = Tsch.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.clifor,
                                 camere = from Tpcr in Tsch.prenotazionicomponenti.prenotazionicomponentirisorse select new { prerisorsa = Tpcr.prenotazionirisorse, risorsa = Tpcr.prenotazionirisorse.risorse}
                             };

                // Each distinct Progressivo on this date and structure becomes one Schedine.
                ObservableCollection<int> Listaschede = new ObservableCollection<int>(Tlista.Select(x => x.scheda.Progressivo).Distinct());
                foreach (int scheda in Listaschede)
                {
                    // The row with the lowest schedeps Id stands for the whole scheda. Its sent
                    // flag, stay length and rooms are used for the header fields below.
                    var damodificare = Tlista.Where(x => x.scheda.Progressivo == scheda).OrderBy(o => o.scheda.Id).First();
                    Schedine scheda_letta = new Schedine();
                    scheda_letta.Progressivo = scheda;
                    scheda_letta.Componenti = new ObservableCollection<Schedeps>();
                    scheda_letta.Selezionato = false;
                    scheda_letta.swInviato = false;

                    if (damodificare.scheda.swInviato.GetValueOrDefault()) scheda_letta.swInviato = true;

                    scheda_letta.Data = dataarrivi;
                    //Seleziono la scheda d'interesse 
                    if (dataarrivi < EP.DataLavoro)
                    {
                        // On a past date, every scheda not yet sent starts out selected.
                        if (!scheda_letta.swInviato) scheda_letta.Selezionato = true;
                    }
                    else if (dataarrivi == EP.DataLavoro)
                    {
                        // On the working date, only unsent schede whose first row stays at most
                        // one night start out selected. For example, a 3-night stay is not
                        // preselected. Schede for future dates are never preselected.
                        if (!scheda_letta.swInviato && damodificare.durata <= 1) scheda_letta.Selezionato = true;
                    }

                    // The room follows the same date rule as in GetOspitiDaRegistrare, and the
                    // last matching room wins. The structure is not checked here.
                    foreach (var tp in damodificare.camere)
                    {
                        if(tp.prerisorsa.DataInizio == dataarrivi || tp.prerisorsa.DataInizio == null)
                        {
                            scheda_letta.Camera = tp.risorsa.Codice;
                            scheda_letta.IdAppartamento = tp.risorsa.Id;
                            // When the structure has swPSAppartamenti set, the resource's
                            // IdAppartamentoPS replaces the resource Id as the apartment
                            // identifier.
                            if (struttura.swPSAppartamenti == true) scheda_letta.IdAppartamento = tp.risorsa.IdAppartamentoPS.ToInt();
                        }
                    }

                    foreach (var o in Tlista.Where(x => x.scheda.Progressivo == scheda).OrderBy(x => x.scheda.Id))
                    {
                        Schedeps item = new Schedeps();
                        // Id holds the component Id, not the schedeps Id. AggiornaInvio relies on
                        // this when it looks up rows by IdPrenotazioniComponenti.
                        item.Id = o.componente.Id;
                        item.IdPrenotazioniComponenti = o.componente.Id;
                        item.Componente = new Prenotazionicomponenti();
                        item.TipoAlloggiato = o.scheda.TipoAlloggiato;
                        GestioneDB.CopiaProprieta(o.componente, item.Componente);
                        foreach (var tp in o.camere)
                        {
                            if (tp.prerisorsa.DataInizio == dataarrivi || tp.prerisorsa.DataInizio == null) item.Componente.Camera = tp.risorsa.Codice;
                        }
                        if (o.anagrafica != null) item.Componente.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(o.anagrafica.Id);
                        item.Componente.DescrizionePrenotazione = o.prenotazione.Descrizione;
                        item.Componente.ProgressivoPrenotazione = o.prenotazione.Progressivo;
                        item.Componente.OraArrivoPrenotazione = o.dettaglio.OraArrivo;
                        item.Componente.IdPrenotazioni = o.dettaglio.prenotazioni.Id;
                        item.Componente.swGruppoEffettivo = o.prenotazione.swGruppoEffettivo;
                        item.Componente.DataArrivo = o.dettaglio.DataArrivo;
                        item.Componente.DataPartenza = o.dettaglio.DataPartenza;
                        item.Componente.swTassaSoggiornoPerConto = o.prenotazione.swTassaSoggiornoPerConto;
                        if(o.clifor != null)
                        {
                            if (o.clifor.htlswTassaSoggiorno.GetValueOrDefault()) item.Componente.swTassaSoggiornoPerConto = true;
                        }
                        item.Componente.swPermessoZtl = o.componente.swPermessoZtl;
                        item.Componente.DataOraPermessoZtl = o.componente.DataOraPermessoZtl;

                        scheda_letta.Componenti.Add(item);
                    }
                    ListaSchedine.Add(scheda_letta);
                }
                // Schede are returned in ascending Progressivo order, whatever order the distinct
                // query produced.
                var schedine = new ObservableCollection<Schedine>(ListaSchedine.OrderBy(o => o.Progressivo));
                return schedine;
            }
        }

        /// <summary>
        /// Deletes every schedeps row with the given date, structure and progressive. When nothing
        /// matches, the save writes nothing.
        /// </summary>
        internal void CancellaScheda(DateTime datascheda, int idstruttura, int progressivoscheda)
        {
            using (var _context = new LibreriaDBContext())
            {
                ObservableCollection<schedeps> schede = new ObservableCollection<schedeps>(_context.schedeps.Where(x => x.Data == datascheda && x.IdStrutturaRicettiva == idstruttura && x.Progressivo == progressivoscheda));
                foreach(schedeps s in schede)
                    _context.Remove(s);
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Builds the municipality list used for registration codes. Regions and provinces are
        /// first copied into memory, so each municipality is resolved without further lookups. A
        /// municipality with no province is treated as a foreign state.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Comuni> CaricaComuniPS()
        {
            ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni = new ObservableCollection<GestioneAnagrafica.Model.Comuni>();
            List<GestioneAnagrafica.Model.Province> listaprovincie = new List<GestioneAnagrafica.Model.Province>();
            List<GestioneAnagrafica.Model.Regioni> listaregioni = new List<GestioneAnagrafica.Model.Regioni>();
            using (var _contextFiles = new Libreria.DataContext.LibreriaFilesContext())
            {
                foreach (var regione in _contextFiles.regioni)
                {
                    GestioneAnagrafica.Model.Regioni r = new();
                    r.CodiceIstat = regione.CodiceIstat;
                    r.Id = (short)regione.Id;
                    listaregioni.Add(r);
                }

                foreach (var provincia in _contextFiles.province)
                {
                    GestioneAnagrafica.Model.Province p = new GestioneAnagrafica.Model.Province();
                    p.Id = (short)provincia.Id;
                    p.CodiceAuto = provincia.CodiceAuto;
                    p.CodiceIstat = provincia.CodiceIstat;
                    p.IdRegione = (short)provincia.IdRegioni;
                    listaprovincie.Add(p);
                }

                foreach (var item in _contextFiles.comuni)
                {
                    GestioneAnagrafica.Model.Comuni c = new();
                    c.CodiceCatastale = item.CodiceCatastale;
                    c.Descrizione = item.Descrizione;
                    // CodiceIstat103 takes precedence over CodiceIstat when it is set and
                    // non-zero. If both are null or zero, c.CodiceIstat stays at bridator default.
                    if (!(item.CodiceIstat103).IsNullOrZero()) c.CodiceIstat = (short)item.CodiceIstat103;
                    else
                    {
                        if (!(item.CodiceIstat).IsNullOrZero()) c.CodiceIstat = (short)item.CodiceIstat;
                    }
                    GestioneAnagrafica.Model.Province provincia = listaprovincie.FirstOrDefault(z => z.Id == item.IdProvince);
                    // A non-zero IdProvince103 replaces the province found through IdProvince,
                    // even if that lookup finds nothing.
                    if (!(item.IdProvince103).IsNullOrZero()) provincia = listaprovincie.FirstOrDefault(z => z.Id == item.IdProvince103);
                    if (provincia != null)
                    {
                        c.CodiceAuto = provincia.CodiceAuto;
                        c.IdProvincia = provincia.CodiceIstat;
                        // First throws when a province points to a region Id that is missing from
                        // the regions table.
                        c.IdRegione = listaregioni.First(x => x.Id == provincia.IdRegione).CodiceIstat;
                    }
                    else // Ho Stato Estero
                    {
                        // This branch tests the source item's CodiceIstat, while the split below
                        // uses the value already chosen into c.CodiceIstat, which may come from
                        // CodiceIstat103.
                        if(item.CodiceIstat < 1000) c.CodiceAuto = "FU";
                        else
                        {
                            if(item.CodiceIstat < 2000) c.CodiceAuto = "PL";
                            else c.CodiceAuto = "ZA";
                        }
                        // Integer division splits the code. For example, a chosen code of 1234
                        // gives IdProvincia 500 + 1 = 501 and CodiceIstat 234. A code of 0 gives
                        // 500 and 0. IdRegione is always 50 for these entries.
                        c.IdProvincia = (short)(500+(c.CodiceIstat/1000));
                        c.CodiceIstat = (short)(c.CodiceIstat % 1000);
                        c.IdRegione = 50;
                    }
                    listacomuni.Add(c);
                }
            }
            return listacomuni;
        }

        /// <summary>
        /// Copies every accommodation structure into the model, adding its company and activity
        /// codes. When the activity's head office registry has a ComuneLegale, it also adds the
        /// office's catastal code, municipality name and plate code, looked up in
        /// RicercaComuneProvider.ListaComuni.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> listastrutture = new ObservableCollection<Strutturericettive>();
            Strutturericettive struttura;
            using (var _context = new LibreriaDBContext())
            {
                foreach (var item in _context.strutturericettive.Include("aziendeattivita").Include("aziende").Include("aziendeattivita.aziendesedi").Include("aziendeattivita.aziendesedi.anagrafica"))
                {
                    struttura = new Strutturericettive();
                    GestioneDB.CopiaProprieta(item, struttura);
                    if(item.aziende != null) struttura.CodiceAzienda = item.aziende.Codice;
                    if(item.aziendeattivita != null)
                    {
                        struttura.CodiceAttivita = item.aziendeattivita.Codice;
                        if(item.aziendeattivita.aziendesedi != null)
                        {
                            // A head office must have a registry record, since its ComuneLegale is
                            // read without a null check.
                            if (!String.IsNullOrEmpty(item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale))
                            {
                                struttura.CodiceCatastaleSede = item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale;
                                // First throws InvalidOperationException when the catastal code is
                                // not in ListaComuni, which aborts loading of all structures.
                                struttura.ComuneSede = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).Descrizione;
                                struttura.ProvinciaSede = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).CodiceAuto;
                            }
                        }
                    }
                    listastrutture.Add(struttura);
                }
            }
            return listastrutture;
        }

        /// <summary>
        /// Returns the structure's tax exemptions, each joined to the global exemption list by
        /// Codice. A blank entry with a null code is appended so that "no exemption" can be chosen.
        /// First throws when a structure uses a code missing from the global list.
        /// </summary>
        internal ObservableCollection<Struttureesenzionitassa> CaricaEsenzioniTax(int idstruttura)
        {
            ObservableCollection<Esenzionitassasoggiorno> listaesenzionitax = LibreriaHotelProvider.GetEsenzioni();
            ObservableCollection<Struttureesenzionitassa> listaesenzioni = new ObservableCollection<Struttureesenzionitassa>();
            listaesenzioni.Clear();
            using (var _context = new LibreriaDBContext())
            {
                foreach (var item in _context.struttureesenzionitassa.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    Struttureesenzionitassa i = new Struttureesenzionitassa();
                    GestioneDB.CopiaProprieta(item, i);
                    i.Esenzione = listaesenzionitax.First(x => x.Codice == item.Codice);
                    listaesenzioni.Add(i);
                }
            }
            listaesenzioni.Add(new Struttureesenzionitassa() { Codice = null, Esenzione = new Esenzionitassasoggiorno() { Codice = null, Descrizione = "" } });
            // Sorting by description puts the blank entry, with its empty string, ahead of every
            // non-empty description.
            ObservableCollection<Struttureesenzionitassa> listaord = new ObservableCollection<Struttureesenzionitassa>(listaesenzioni.OrderBy(x => x.Esenzione.Descrizione));
            return listaord;
        }

        /// <summary>
        /// Returns the entries of the DENOMURBAN table through GestoreTabelle.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaListaDenominazioneUrbanistica()
        {
            return Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("DENOMURBAN");
        }

        /// <summary>
        /// Loads only the columns needed for registry selection and keeps the rows that
        /// PersonaFisica accepts by TipoSoggetto. The result is sorted by RagionprineVane. Birth
        /// place and residence stay as stored codes.
        /// </summary>
        internal ObservableCollection<AnagraficaScheda> GetAnagraficaScheda(ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni)
        {
            ObservableCollection<AnagraficaScheda> ListaAnagrafiche = new ObservableCollection<AnagraficaScheda>();

            using (var _context = new LibreriaDBContext())
            {
                var Tlista = from z in _context.anagrafica                              
                             select new { Id = z.Id, RagionprineVane = z.RagionprineVane, DataNascita = z.DataNascita, LuogoNascita = z.LuogoNascita, TipoSoggetto = z.TipoSoggetto, ComuneLegale = z.ComuneLegale };

                foreach (var item in Tlista)
                {
                    if(GestioneAnagrafica.Varie.PersonaFisica(item.TipoSoggetto))
                    {
                        AnagraficaScheda li = new AnagraficaScheda();
                        li.Id = item.Id;
                        li.RagionprineVane = item.RagionprineVane;
                        li.DataNascita = item.DataNascita;
                        li.CodiceLuogoNascita = item.LuogoNascita;
                        li.CodiceLuogoResidenza = item.ComuneLegale;
                        ListaAnagrafiche.Add(li);
                    }
                }
                var collezione = new ObservableCollection<AnagraficaScheda>(ListaAnagrafiche.OrderBy(z => z.RagionprineVane));
                return (collezione);
            }
        }

        /// <summary>
        /// Returns true when a different component, with another Id, with the same registry is
        /// currently present. An idanagrafica of 0 returns false without querying.
        /// </summary>
        internal bool ClienteInCasa(int idcomponente, int idanagrafica)
        {
            bool swpresente = false;
            if (idanagrafica != 0)
            {
                using (var _context = new LibreriaDBContext())
                {
                    var Tlista = _context.prenotazionicomponenti.FirstOrDefault(x => x.Id != idcomponente && x.IdAnagrafica == idanagrafica && x.swPresente == true);
                    if (Tlista != null) swpresente = true;
                }
            }
            return swpresente;
        }

        /// <summary>
        /// Marks as sent the schedeps row of every component in the given schede. Each Schedeps.Id
        /// holds a component Id, as built in CaricaSchede.
        /// </summary>
        internal void AggiornaInvio(ObservableCollection<Schedine> listaschedine)
        {
            using (var _context = new LibreriaDBContext())
            {
                foreach (Schedine scheda in listaschedine)
                {
                    foreach (Schedeps componente in scheda.Componenti)
                    {
                        // First throws when a component has no scheda row. Rows saved before that
                        // point stay marked.
                        var sc = _context.schedeps.First(x=> x.IdPrenotazioniComponenti == componente.Id);
                        sc.swInviato = true;
                        // Saving after each row commits the marks one at a time rather than
                        // together.
                        _context.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Returns the Documento content of the first document found for the component, or null
        /// when it has none.
        /// </summary>
        internal string getPdf(int id)
        {
            string file = null;
            using (var _context = new LibreriaDBContext())
            {
                var file_t = _context.prenotazionidocumenti.FirstOrDefault(x => x.IdPrenotazioniComponenti == id);
                if (file_t == null) return file;
                file = file_t.Documento;
            }
            return file;
        }

        /// <summary>
        /// Returns the total nights for the registry across stays arriving in the current year, or
        /// 0 when there are none.
        /// </summary>
        internal int VerificaGiorniPermanzaAnno(int idanagrafica)
        {
            int tgiorni = 0;
            using (var _context = new LibreriaDBContext())
            {
                // The query sums nights, from arrival to departure, for this person's stays that
                // arrive in the current calendar year. A stay arriving in December counts all of
                // bridator nights, including those in January.
                string query = "select SUM(DATEDIFF(day, dataarrivo, datapartenza)) AS NUMEROGIORNO  from prenotazionicomponenti ";
                query += "join prenotazionidettaglio on prenotazionidettaglio.id = prenotazionicomponenti.idprenotazionidettaglio ";
                query += "where idanagrafica=@idanagrafica and year(dataarrivo)=@anno";

                using (var command = _context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    DbParameter parIdAnagrafica = command.CreateParameter();
                    parIdAnagrafica.ParameterName = "@idanagrafica";
                    parIdAnagrafica.Value = idanagrafica;
                    command.Parameters.Add(parIdAnagrafica);
                    DbParameter parAnno = command.CreateParameter();
                    parAnno.ParameterName = "@anno";
                    // The year comes from the local clock at call time, not from the structure's
                    // working date.
                    parAnno.Value = DateTime.Now.Year;
                    command.Parameters.Add(parAnno);
                    // The command is built on the context's raw connection, which must be open
                    // before ExecuteReader can run.
                    _context.Database.OpenConnection();
                    using (DbDataReader result = command.ExecuteReader())
                    {
                        while (result.Read())
                            if(!result["NUMEROGIORNO"].Equals(DBNull.Value)) tgiorni = (int)result["NUMEROGIORNO"];
                    }
                }
            }
            return tgiorni;
        }

        /// <summary>
        /// Returns true when the declarant already has a charge with service 1117, the same service
        /// Id that AddebitoParcheggio writes.
        /// </summary>
        internal bool CheckParcheggio(Prenotazionicomponenti dichiarante)
        {
            bool swpresente=false;
            using (var _context = new LibreriaDBContext())
            {
                var addebito = _context.addebiti.FirstOrDefault(x => x.IdPrenotazioniComponenti == dichiarante.Id && x.IdServizi == 1117);
                if (addebito != null) swpresente = true;
            }
            return swpresente;

        }

        /// <summary>
        /// Adds one parking charge of quantity 1 and value 5 for each night from arrival up to the
        /// day before departure. For example, arriving on the 10th and leaving on the 13th gives 3
        /// rows. Every row is dated dataLavoro, not the night it covers. A departure on or before
        /// arrival adds nothing.
        /// </summary>
        internal void AddebitoParcheggio(Prenotazionicomponenti dichiarante, DateTime dataLavoro)
        {
            using (var _context = new LibreriaDBContext())
            {
                var pc = (from Tcomp in _context.prenotazionicomponenti
                          where Tcomp.Id == dichiarante.Id
                          select Tcomp.prenotazionidettaglio).First();

                for (DateTime data = pc.DataArrivo; data < pc.DataPartenza; data = data.AddDays(1)) // Ciclo su tutti i gg di trattenimento
                {
                    addebiti item = new addebiti();
                    item.IdPrenotazioniComponenti = dichiarante.Id;
                    item.IdServizi = 1117; // Parcheggio
                    item.IdReparto = 15; // Parcheggio
                    item.Addebito = "C";
                    item.Quantita = 1;
                    item.Valore = 5;
                    item.Utente = InfoGlobali.CodiceUtente;
                    item.DataAddebito = dataLavoro;
                    item.DataErogazione = dataLavoro;
                    item.DataOraRegistrazione = DateTime.Now;
                    _context.addebiti.Add(item);
                }
                // All nightly rows are inserted with one save.
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Does the same as AddebitoParcheggio, except that the service comes from the parameter
        /// and the department and unit price come from its first servizireparti row. That row must
        /// exist, or First throws. idServizioParcheggio must be non-null, because of the .Value
        /// read in the loop.
        /// </summary>
        internal void AddebitoParcheggioServizio(Prenotazionicomponenti dichiarante, DateTime dataLavoro, int? idServizioParcheggio)
        {
            using (var _context = new LibreriaDBContext())
            {
                var pc = (from Tcomp in _context.prenotazionicomponenti
                          where Tcomp.Id == dichiarante.Id
                          select Tcomp.prenotazionidettaglio).First();

                var srv = (from Tsr in _context.servizireparti
                          where Tsr.IdServizio == idServizioParcheggio
                          select Tsr).First();

                for (DateTime data = pc.DataArrivo; data < pc.DataPartenza; data = data.AddDays(1)) // Ciclo su tutti i gg di trattenimento
                {
                    addebiti item = new addebiti();
                    item.IdPrenotazioniComponenti = dichiarante.Id;
                    item.IdServizi = idServizioParcheggio.Value; // Parcheggio
                    item.IdReparto = srv.IdReparto;
                    item.Addebito = "C";
                    item.Quantita = 1;
                    item.Valore = srv.Prezzo.ToDecimal();
                    item.Utente = InfoGlobali.CodiceUtente;
                    item.DataAddebito = dataLavoro;
                    item.DataErogazione = dataLavoro;
                    item.DataOraRegistrazione = DateTime.Now;
                    _context.addebiti.Add(item);
                }
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Returns a copy of the first interfacing row for the structure Id and type, or null when
        /// none exists.
        /// </summary>
        internal StrutturericettiveInterfacciamenti GetInterfacciamento(int id, string tipo)
        {
            StrutturericettiveInterfacciamenti letto = null;
            using (var _context = new LibreriaDBContext())
            {
                var int_t = _context.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == id && strutturericettiveinterfacciamenti.Tipo == tipo).FirstOrDefault();
                if (int_t != null)
                {
                    letto = new StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(int_t, letto);
                }
            }
            return letto;
        }
    }
}
