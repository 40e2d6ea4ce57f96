/*
 * Reads and writes a company and its child tables through Entity Framework contexts opened and
 * disposed inside each call, turning rows into observable model objects for the forms and copying
 * them back on save. A few lookup lists load once in the constructor. Other caches, such as
 * AziendaCorrente and the lists of appalti, sites, bodies, INAIL positions and activities, are
 * refilled by their Get calls and then read by later loaders to resolve child rows, so a screen
 * has to load parents before children. Saves look a row up by Id, insert when it is missing, copy
 * values with CopiaProprieta and write the new Id back to the caller's object. Deletes remove
 * children before parents, each step in its own context. The last region computes contribution
 * arrears from payslips.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using static Libreria.GestioneDB;
using Libreria.GestioneTabelle;
using Libreria;
using System.Linq;
using Aziende.Model;
using Addons=Aziende.Model.Addons;

namespace Aziende.DataAccess
{
    public class AziendeProvider
    {
        /// <summary>
        /// The company built by the last CaricaDatiAziende call, or null when that id had no row.
        /// The child loaders (yearly data, sites, appalti, building sites, bodies, INAIL positions,
        /// activities) attach this instance as each row's Azienda instead of reading the parent.
        /// They therefore give the right parent only after GetAziende was called for the same
        /// company.
        /// </summary>
        Model.Aziende AziendaCorrente;
        
        /// <summary>
        /// Replaced by a new collection on each GetIntegrazioni call, so a view bound to an earlier
        /// result keeps the old instance.
        /// </summary>
        ObservableCollection<Aziendeentiintegrazioni> LIntegrazioni;
        /// <summary>
        /// Chart rows with a null TipoLivello, filled once in the constructor and never refreshed.
        /// CaricaDatiAziende picks the company's StrutturaBilancio from here by Id, so a chart row
        /// added after construction is not found until a new provider is created.
        /// </summary>
        ObservableCollection<PianoDeiConti> LStrutturaBilancio;
        ObservableCollection<CespitiGruppi> LCespitiGruppi;

        /// <summary>
        /// LCespitiGruppi and LCespitiSpecie stay empty until GetGestioneAttivita fills them.
        /// Activity loading resolves the CespitiGruppo and CespitiSpecie ids against them, and a
        /// miss leaves the property null.
        /// </summary>
        ObservableCollection<CespitiGruppi> LCespitiSpecie;
        ObservableCollection<Studio> LStudio;
        ObservableCollection<TAppoggio> LSediInail;

        /// <summary>
        /// These collections are cleared and refilled in place by their loaders and returned as the
        /// same instances, so a bound view sees each reload. Child loaders look parents up here:
        /// commesse use LAziendeAppalto and LAziendeCantieri, INAIL years, craftsmen and
        /// contributions use LAziendeInailPosizioni, and activity data use LAziendeAttivita,
        /// LAziendeContratti and LAziendeEnti. LTipiEnti is the exception: GetTipiEnti replaces it.
        /// </summary>
        ObservableCollection<Aziendeappalto> LAziendeAppalto;
        ObservableCollection<Aziendecantieri> LAziendeCantieri;
        ObservableCollection<Aziendeenti> LAziendeEnti;
        ObservableCollection<Casseedili> LCasseedili;
        ObservableCollection<Tabelle> LTipiEnti;
        ObservableCollection<Aziendeinailposizioni> LAziendeInailPosizioni;
        ObservableCollection<Aziendeattivita> LAziendeAttivita;
        ObservableCollection<TAppoggio> LAziendeContratti;
        /// <summary>
        /// The current company's bodies that have a building fund. It is refreshed as a side effect
        /// of GetAziendeAppaltiCommesse and handed out unchanged by GetCasseEdiliAzienda.
        /// </summary>
        ObservableCollection<Aziendeenti> CasseEdiliAzienda;
        /// <summary>
        /// GetGestioneAttivita fills these three with the atecofin rows of 2004, 2007 and 2025, and
        /// fills LUfficiIva with the ufficifinanziari rows whose Tipo is "U". They stay empty until
        /// that call.
        /// </summary>
        public ObservableCollection<TAppoggio> LAtecofin2004;
        public ObservableCollection<TAppoggio> LAtecofin2007;
        public ObservableCollection<TAppoggio> LAtecofin2025;
        public ObservableCollection<Ufficifinanziari> LUfficiIva;

        /// <summary>
        /// Every collection is created empty first, so each exists before its loader has run. Then
        /// the three lists that are never reloaded are filled, each from its own short-lived
        /// context.
        /// </summary>
        public AziendeProvider()
        {
            AziendaCorrente = new Model.Aziende();
            
            LIntegrazioni = new ObservableCollection<Aziendeentiintegrazioni>();
            LStrutturaBilancio = new ObservableCollection<PianoDeiConti>();
            LCespitiGruppi = new ObservableCollection<CespitiGruppi>();
            LCespitiSpecie = new ObservableCollection<CespitiGruppi>();
            LStudio = new ObservableCollection<Studio>();
            LSediInail = new ObservableCollection<TAppoggio>();
            LAziendeAppalto = new ObservableCollection<Aziendeappalto>();
            LAziendeCantieri = new ObservableCollection<Aziendecantieri>();
            LAziendeEnti = new ObservableCollection<Aziendeenti>();
            LCasseedili = new ObservableCollection<Casseedili>();
            LTipiEnti = new ObservableCollection<Tabelle>();
            LAziendeInailPosizioni = new ObservableCollection<Aziendeinailposizioni>();
            LAziendeAttivita = new ObservableCollection<Aziendeattivita>();
            LAziendeContratti = new ObservableCollection<TAppoggio>();
            CasseEdiliAzienda = new ObservableCollection<Aziendeenti>();
            LAtecofin2004 = new ObservableCollection<TAppoggio>();
            LAtecofin2007 = new ObservableCollection<TAppoggio>();
            LAtecofin2025 = new ObservableCollection<TAppoggio>();
            LUfficiIva = new ObservableCollection<Ufficifinanziari>();

            using (var context = new LibreriaDBContext())
            {
                // Only chart rows with a null TipoLivello are kept. Each is copied into a new
                // PianoDeiConti holding just Id, Codice and Descrizione, so no tracked entity
                // leaves the context.
                foreach (var x in context.pianoconti.Where(z => z.TipoLivello == null))
                {
                    var wp = new PianoDeiConti();
                    wp.Id = x.Id;
                    wp.Codice = x.Codice;
                    wp.Descrizione = x.Descrizione;
                    LStrutturaBilancio.Add(wp);
                }
            }
            using (var context = new LibreriaDBContext())
            {
                // Projects each studio with its anagrafica's RagionprineVane, ordered by that
                // name. The loop then copies every projected item into a fresh Studio, which
                // CaricaDatiAziende and CaricaRuoliStudio later search by Id.
                var alstudio = from c in context.studio.Include("anagrafica")
                    orderby c.anagrafica.RagionprineVane
                    select new Studio
                        {Id = c.Id, RagionprineVane = c.anagrafica.RagionprineVane};
                foreach (Studio item in alstudio)
                {
                    var record = new Studio();
                    record.Id = item.Id;
                    record.RagionprineVane = item.RagionprineVane;
                    LStudio.Add(record);
                }
            }
            // LSediInail comes from the files database (LibreriaFilesContext), not the main one.
            // Only sedienti rows with CodiceEnte "02" are kept, sorted by Descrizione.
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                this.LSediInail.Clear();
                var listsedient =  from x in context.sedienti
                    where x.CodiceEnte == "02"
                    orderby x.Descrizione
                    select new TAppoggio {Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione};
                foreach (var item in listsedient)
                {
                    LSediInail.Add(item);
                }
            }
        }

        /// <summary>
        /// Loads the company row with its registry, domiciliation registry, studio link and chart
        /// row, and stores the result in AziendaCorrente. The field is set to null before the query
        /// and assigned only inside the loop, so an id with no row returns null and also leaves the
        /// cache null.
        /// </summary>
        private Model.Aziende CaricaDatiAziende(Int16 id)
        {
            AziendaCorrente = null;
            using (var context = new LibreriaDBContext())
            {
                foreach (var Taziende in context.aziende.Include("anagrafica").Include("anagrafica_DomiciliazioneAtti")
                     .Include("aziendestudio").Include("pianoconti").Where(z => z.Id == id))
                {
                    AziendaCorrente = new Model.Aziende();
                    CopiaProprieta(Taziende, AziendaCorrente);
                    // The registry is reloaded through GestioneAnagraficaProvider rather than
                    // taken from the included navigation, and the display name comes from that
                    // reloaded object. A company whose anagrafica navigation is null throws here.
                    AziendaCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(Taziende.anagrafica.Id);
                    AziendaCorrente.RagionprineVane = AziendaCorrente.Anagrafica.RagionprineVane;
                    if (Taziende.anagrafica_DomiciliazioneAtti != null)
                    {
                        AziendaCorrente.DomiciliazioneAtti =
                             GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(Taziende.anagrafica_DomiciliazioneAtti.Id);
                        AziendaCorrente.RagSocDomiciliazioneAtti = AziendaCorrente.DomiciliazioneAtti.RagionprineVane;
                    }
                    // StrutturaBilancio and Studio are resolved against the lists cached by the
                    // constructor, so an id missing from those lists gives null instead of a fresh
                    // read. The Studio lookup runs only when the aziendestudio navigation is
                    // loaded, and it matches on the Studio id column.
                    if (Taziende.pianoconti != null)
                        AziendaCorrente.StrutturaBilancio =
                            LStrutturaBilancio.FirstOrDefault(z => z.Id == Taziende.pianoconti.Id);
                    if (Taziende.aziendestudio != null)
                        AziendaCorrente.Studio = LStudio.FirstOrDefault(z => z.Id == Taziende.Studio);
                }
            }
            return AziendaCorrente;
        }

        #region combobox stato,natura giuridica eccetera

        /// <summary>
        /// The table getters in this region call GestoreTabelle on every use, passing a table
        /// number and, for some, a ValoreNullo option. GetStrutturaBilancio, GetStudio and
        /// GetSediInail differ: each returns the same list instance the constructor filled.
        /// </summary>
        public ObservableCollection<Tabelle> GetStatoSocieta()
        {
           return GestoreTabelle.GetTabelle(2, ValoreNullo.Ritorno);
        }

        public ObservableCollection<Tabelle> GetNaturaGiuridica()
        {
            return GestoreTabelle.GetTabelle(3, ValoreNullo.Ritorno);
        }
        public ObservableCollection<Tabelle> GetFormaGiuridica()
        {
            return GestoreTabelle.GetTabelle(109, ValoreNullo.Ritorno);
        }

        public ObservableCollection<Tabelle> GetSituazioneImposta()
        {
            return GestoreTabelle.GetTabelle(4, ValoreNullo.Ritorno);
        }

        public ObservableCollection<PianoDeiConti> GetStrutturaBilancio()
        {
            return LStrutturaBilancio;
        }

        public ObservableCollection<Studio> GetStudio()
        {
            return LStudio;
        }

        public ObservableCollection<Tabelle> GetTipoVersamentoF24()
        {
            return GestoreTabelle.GetTabelle(34, ValoreNullo.Nessuno);
        }

        public ObservableCollection<Tabelle> GetSesso()
        {
            return GestoreTabelle.GetTabelle(11);
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTipoSoggetto()
        {
            return GestoreTabelle.GetTabelle(6);
        }

        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            return GestoreTabelle.GetTabelle(8, ValoreNullo.Nessuno);
        }

        public ObservableCollection<TAppoggio> GetSediInail()
        {
            return LSediInail;
        }

        public ObservableCollection<Tabelle> GetCarichprineVani()
        {
            return GestoreTabelle.GetTabelle(5);
        }

        public ObservableCollection<Tabelle> GetCaricheRevisione()
        {
            return GestoreTabelle.GetTabelle(115);
        }

        #endregion
        #region gestione azienda
        /// <summary>
        /// Reads the AZIENDE counter through Varie.GetNumerazione with its last argument true and
        /// casts it to Int16. ControlloUltimoNumero reads the same counter with that argument
        /// false.
        /// </summary>
        public Int16 GetLastCodice()
        {
            return (Int16) Varie.GetNumerazione("AZIENDE", 0, 0, 0, 0, "", true);
        }

        /// <summary>
        /// ScalaNumerazione is called with codice only when the counter equals codice + 1. For
        /// example, a counter of 42 with codice 41 calls it with 41, while codice 30 with the same
        /// counter leaves the counter alone.
        /// </summary>
        internal void ControlloUltimoNumero(Int16 codice)
        {
            Int16 lultimonumerologico = (Int16)Varie.GetNumerazione("AZIENDE", 0, 0, 0, 0, "", false);
            if (lultimonumerologico == codice + 1)
                Varie.ScalaNumerazione("AZIENDE", 0, 0, 0, 0, "", codice);
        }
        public Model.Aziende GetAziende(Int16 id)
        {
            return CaricaDatiAziende(id);
        }
               
        /// <summary>
        /// True when at least one company row has this Codice. The Include and the projection do
        /// not affect the answer, because only the count of matching rows is used.
        /// </summary>
        public bool CodiceAziendaEsiste(Int16 codice)
        {
            bool risp = false;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var list = context.aziende.Include("anagrafica").Where(z => z.Codice == codice)
                    .Select(c => new Model.Aziende() { Id = c.Id, Codice = c.Codice });
                if (list.Count() > 0)
                    risp = true;
            }
            return risp;
        }

        /// <summary>
        /// Inserts when no company with the id exists, otherwise updates. The registry record is
        /// saved in bridator own context through PutAnagrafica before this context saves.
        /// </summary>
        public void AggiornaAzienda(Model.Aziende TAzienda)
        {
            // The row is loaded with its registry, domiciliation and chart navigations, so the
            // assignments below replace references that this context already tracks.
            using (var context = new LibreriaDBContext())
            {
                aziende record = context.aziende.Include("anagrafica").Include("anagrafica_DomiciliazioneAtti").Include("pianoconti")
                    .FirstOrDefault(z => z.Id == TAzienda.Id);
                if (record == null)
                {
                    record = new aziende();
                    context.aziende.Add(record);
                }
                // CopiaProprieta runs first, so the explicit assignments after it override what it
                // copied. LogoVendite becomes the bare file name from CorreggiImmagine, and
                // IdAnagrafica becomes the id of the registry row that PutAnagrafica saved.
                CopiaProprieta(TAzienda, record);
                // CorreggiImmagine can show a message box and copy a file before anything is
                // saved. If SaveChanges later fails, the image is still on the share.
                record.LogoVendite = CorreggiImmagine(TAzienda.LogoVendite);
                record.IdAnagrafica = PutAnagrafica(TAzienda.Anagrafica).Id;
                // Studio, DomiciliazioneAtti and StrutturaBilancio are assigned only when an item
                // with a non-zero Id is picked. Otherwise nothing is assigned, and the column
                // keeps whatever CopiaProprieta or the stored row left there.
                if (TAzienda.Studio != null && TAzienda.Studio.Id != 0)
                    record.Studio = TAzienda.Studio.Id;
                if (TAzienda.DomiciliazioneAtti != null && TAzienda.DomiciliazioneAtti.Id != 0)
                    record.anagrafica_DomiciliazioneAtti = PutAnagrafica(TAzienda.DomiciliazioneAtti);
                // The chart row is read in this same context, so the navigation points at an
                // entity this context already tracks.
                if (TAzienda.StrutturaBilancio != null && TAzienda.StrutturaBilancio.Id != 0)
                    record.pianoconti = context.pianoconti.FirstOrDefault(z => z.Id == TAzienda.StrutturaBilancio.Id);
                // The registry rows were already committed in separate contexts by PutAnagrafica.
                // A failure here leaves them saved without the company change.
                context.SaveChanges();
                // The generated Id and the registry Id are written back to the caller's object, so
                // the next save of the same object updates instead of inserting.
                TAzienda.Id = record.Id;
                TAzienda.Anagrafica.Id = record.IdAnagrafica;
                TAzienda.RagionprineVane = TAzienda.Anagrafica.RagionprineVane;
                // AziendaCorrente is reloaded only when it points at another company, so after
                // saving the same company the cached instance keeps bridator values.
                if ((AziendaCorrente == null) || (AziendaCorrente.Id != record.Id))
                    CaricaDatiAziende(record.Id);
            }
        }

        /// <summary>
        /// Saves the registry record in bridator own context: insert when no row has the id, update
        /// otherwise. The Id is copied in for new rows, so a new row keeps a non-zero id the caller
        /// already chose.
        /// </summary>
        public static anagrafica PutAnagrafica(GestioneAnagrafica.Model.Anagrafica itemdarec)
        {
            // forincluderla marks a new row. Add is delayed until after CopiaProprieta, so the
            // entity enters the context with its values already set.
            anagrafica record = null;
            bool forincluderla = false;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // When no row has the given Id, for example a fresh registry with Id 0, a new
                // entity is built and inserted.
                record = context.anagrafica.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (record == null)
                {
                    record = new anagrafica();
                    forincluderla = true;
                    record.Id = itemdarec.Id;
                }
                CopiaProprieta(itemdarec,record);

                // For a natural person, RagionprineVane is built as "Cognome Nome" when the subject
                // type is "01", or when it is empty and at least one name part is set. This
                // happens after CopiaProprieta, so on a new row it changes the caller's object but
                // is saved only on the caller's next save.
                if (GestioneAnagrafica.Varie.PersonaFisica(itemdarec.TipoSoggetto))
                    if (itemdarec.TipoSoggetto == "01"
                        ||
                        (string.IsNullOrEmpty(itemdarec.RagionprineVane) &&
                         (!(string.IsNullOrEmpty(itemdarec.Cognome) && string.IsNullOrEmpty(itemdarec.Nome)))))
                        itemdarec.RagionprineVane = itemdarec.Cognome + " " + itemdarec.Nome;
                
                if (forincluderla)
                    context.anagrafica.Add(record);
                context.SaveChanges();
            }
            // The entity comes from a context that has already been disposed. AggiornaAzienda (for
            // the domiciliation) and AggiornaAziendaSedi assign it as a navigation. The other
            // callers read its Id, and AggiornaAziendaCS also reads its RagionprineVane.
            return record;
        }

        /// <summary>
        /// All child ids are read in one context, which is closed before any delete. Each child
        /// then goes through its own Cancella method, which opens and saves its own context, and
        /// the company row is deleted last. No transaction spans the steps, so a failure part-way
        /// leaves the earlier children deleted and the company still present.
        /// </summary>
        public void CancellaAzienda(Model.Aziende TAzienda)
        {
            IList<TAppoggio> LAtt;
            IList<TAppoggio> LInail;
            IList<TAppoggio> LCariche;
            IList<TAppoggio> LDatiAnnuali;
            IList<TAppoggio> LCantieri;
            IList<TAppoggio> LAppalti;
            IList<TAppoggio> LEnti;
            IList<TAppoggio> LSedi;
            using (var context = new LibreriaDBContext())
            {
                LCariche = (from z in context.aziendecarichprinevani
                    where z.aziende.Id == TAzienda.Id
                    select new TAppoggio {Id = z.Id}).ToList();
                LDatiAnnuali = context.aziendedatiannuali.Where(z => z.aziende.Id == TAzienda.Id)
                    .Select(c => new TAppoggio {Id = c.Id}).ToList();
                LCantieri = context.aziendecantieri.Where(z => z.aziende.Id == TAzienda.Id)
                     .Select(c => new TAppoggio { Id = c.Id }).ToList();
                LAppalti = context.aziendeappalto.Where(z => z.aziende.Id == TAzienda.Id)
                    .Select(c => new TAppoggio {Id = c.Id}).ToList();
                LEnti =
                    context.aziendeenti.Where(z => z.aziende.Id == TAzienda.Id).Select(c => new TAppoggio {Id = c.Id}).ToList();
                LSedi =
                     context.aziendesedi.Where(z => z.IdAziende == TAzienda.Id).Select(c => new TAppoggio { Id = c.Id }).ToList();
                LAtt = context.aziendeattivita.Where(z => z.IdAziende == TAzienda.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
                LInail =
                    context.aziendeinailposizioni.Where(z => z.aziende.Id == TAzienda.Id)
                        .Select(c => new TAppoggio {Id = c.Id}).ToList();
            }
            // Activities and INAIL positions are removed through methods that first clear their
            // own children: yearly data, contracts and body links for activities; years, craftsmen
            // and contributions for positions. Bodies are removed only after the activities'
            // aziendeattivitaenti links to them are gone.
            foreach (TAppoggio item in LAtt)
            {
                var azatt = new Aziendeattivita();
                azatt.Id = item.Id;
                CancellaAziendaAttivita(azatt);
            }
            foreach (TAppoggio item in LInail)
            {
                var inailposizione = new Aziendeinailposizioni();
                inailposizione.Id = item.Id;
                CancellaAziendaInailPosizioni(inailposizione);
            }
            // Officers, yearly data, sites and offices are single rows here, each removed by id
            // through its wrapper around CancellaRecord.
            foreach (TAppoggio item in LCariche)
            {
                var azcarica = new Aziendecarichprinevani();
                azcarica.Id = item.Id;
                CancellaAziendaCS(azcarica);
            }
            foreach (TAppoggio item in LDatiAnnuali)
            {
                var azannuali = new Aziendedatiannuali();
                azannuali.Id = item.Id;
                CancellaAziendaDA(azannuali);
            }
            foreach (TAppoggio item in LCantieri)
            {
                var azcantieri = new Aziendecantieri();
                azcantieri.Id = item.Id;
                CancellaAziendaCantiere(azcantieri);
            }
            foreach (TAppoggio item in LSedi)
            {
                var azsedi = new Aziendesedi();
                azsedi.Id = item.Id;
                CancellaAziendaSedi(azsedi);
            }

            foreach (TAppoggio item in LEnti)
            {
                var azenti = new Aziendeenti();
                azenti.Id = item.Id;
                CancellaAziendaEnti(azenti);
            }
            // CancellaRecord returns false instead of throwing when the company row is already
            // gone.
            CancellaRecord<aziende>(z => z.Id == TAzienda.Id);
        }
        #endregion
        #region gestione aziende cs
        /// <summary>
        /// Lists the company's officers ordered by registry name. Only Id, Cognome, Nome,
        /// RagionprineVane and Carica are filled; the full registry is left to
        /// CaricaDatiAziendeCSDettaglio.
        /// </summary>
        private ObservableCollection<Aziendecarichprinevani> CaricaDatiAziendeCS(int IDAzienda)
        {
            ObservableCollection<Aziendecarichprinevani> listaarec = new ObservableCollection<Aziendecarichprinevani>();
            using (var context = new LibreriaDBContext())
            {
                var queryDaPD = from c in context.aziendecarichprinevani.Include("anagrafica")
                    where c.aziende.Id == IDAzienda
                    orderby c.anagrafica.RagionprineVane
                    select new Aziendecarichprinevani
                        {
                            Id = c.Id,
                            Cognome = c.anagrafica.Cognome,
                            Nome = c.anagrafica.Nome,
                            RagionprineVane = c.anagrafica.RagionprineVane,
                            Carica = c.Carica
                        };
                // The projected items are copied again into new objects before the context closes,
                // so each call returns a fresh collection.
                foreach (Aziendecarichprinevani item in queryDaPD)
                {
                    var newaz = new Aziendecarichprinevani();
                    newaz.Id = item.Id;
                    newaz.Cognome = item.Cognome;
                    newaz.Nome = item.Nome;
                    newaz.RagionprineVane = item.RagionprineVane;
                    newaz.Carica = item.Carica;
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        /// <summary>
        /// Returns an empty Aziendecarichprinevani, not null, when no row has the id. IdAzienda and
        /// Anagrafica are set before CopiaProprieta, and RagionprineVane after it, taken from the
        /// reloaded registry.
        /// </summary>
        private Aziendecarichprinevani CaricaDatiAziendeCSDettaglio(int IDAziendaCS)
        {
            var Taziendecs = new Aziendecarichprinevani();
            using (var context = new LibreriaDBContext())
            {
                foreach (var c in context.aziendecarichprinevani.Include("anagrafica").Where(z => z.Id == IDAziendaCS))
                {
                    Taziendecs.IdAzienda = c.IdAziende;
                    Taziendecs.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(c.anagrafica.Id);
                    CopiaProprieta(c, Taziendecs);
                    Taziendecs.RagionprineVane = Taziendecs.Anagrafica.RagionprineVane;
                }
            }
            return Taziendecs;
        }


        public ObservableCollection<Aziendecarichprinevani> GetAziendeCS(int IDAzienda)
        {
            return CaricaDatiAziendeCS(IDAzienda);
        }
        public Aziendecarichprinevani GetAziendaCSDettaglio(int IDAziendaCS)
        {
            return CaricaDatiAziendeCSDettaglio(IDAziendaCS);
        }
        /// <summary>
        /// The officer's registry is saved first through PutAnagrafica in its own context. The link
        /// row is then saved here with that registry id and the company id taken from IdAzienda.
        /// </summary>
        public void AggiornaAziendaCS(Aziendecarichprinevani TAziendaCS)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendecarichprinevani record = context.aziendecarichprinevani.Include("anagrafica")
                    .FirstOrDefault(z => z.Id == TAziendaCS.Id);
                if (record == null)
                {
                    record = new aziendecarichprinevani();
                    context.aziendecarichprinevani.Add(record);
                }
                CopiaProprieta(TAziendaCS, record);
                record.IdAziende = TAziendaCS.IdAzienda;
                anagrafica ritanagrafica = new anagrafica();
                ritanagrafica = PutAnagrafica(TAziendaCS.Anagrafica);
                record.IdAnagrafica = ritanagrafica.Id;
                context.SaveChanges();
                TAziendaCS.Id = record.Id;
                // The row Id, the registry Id and the display name of the returned registry entity
                // are copied back into the caller's object.
                TAziendaCS.Anagrafica.Id = ritanagrafica.Id;
                TAziendaCS.RagionprineVane = ritanagrafica.RagionprineVane;
            }
        }

        public void CancellaAziendaCS(Aziendecarichprinevani TAziendaCS)
        {
            CancellaRecord<aziendecarichprinevani>(z => z.Id == TAziendaCS.Id);   
        }
        #endregion
        #region gestione aziende dati annuali
        /// <summary>
        /// Copies each yearly-data row of the company and attaches AziendaCorrente as its Azienda.
        /// The collection is new on each call and stays unsorted until GetAziendeDA orders it.
        /// </summary>
        private ObservableCollection<Aziendedatiannuali> CaricaDatiAziendeDA(int IDAzienda)
        {
            ObservableCollection<Aziendedatiannuali> listaarec = new ObservableCollection<Aziendedatiannuali>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendedatiannuali item in context.aziendedatiannuali.Include("aziende").Where(z => z.aziende.Id == IDAzienda))
                {
                    var newaz = new Aziendedatiannuali();
                    CopiaProprieta(item, newaz);
                    newaz.Azienda = AziendaCorrente;
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendedatiannuali> GetAziendeDA(int IDAzienda)
        {
            ObservableCollection<Aziendedatiannuali> datiannuali = CaricaDatiAziendeDA(IDAzienda);
            // Sorted by Anno ascending into a new collection. The activity yearly data in
            // GetAziendeAA are sorted the other way, newest first.
            return new ObservableCollection<Aziendedatiannuali>(datiannuali.OrderBy(x => x.Anno));
        }
        
        
        /// <summary>
        /// Upserts by Id only. No foreign key is set explicitly here, so the company link is only
        /// what CopiaProprieta copies.
        /// </summary>
        public void AggiornaAziendaDA(Aziendedatiannuali TAziendaDA)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendedatiannuali record = context.aziendedatiannuali.FirstOrDefault(z => z.Id == TAziendaDA.Id);
                if (record == null)
                {
                    record = new aziendedatiannuali();
                    context.aziendedatiannuali.Add(record);
                }
                CopiaProprieta(TAziendaDA, record);
                context.SaveChanges();
                TAziendaDA.Id = record.Id;
            }
        }
        public void CancellaAziendaDA(Aziendedatiannuali TAziendaDA)
        {
            CancellaRecord<aziendedatiannuali>(z => z.Id == TAziendaDA.Id);
        }

        #endregion
        #region gestione aziende conti correnti

        /// <summary>
        /// Bank accounts are keyed by registry id, not company id. Each account's registry is
        /// reloaded through GestioneAnagraficaProvider, which costs one extra read per account.
        /// </summary>
        private ObservableCollection<Conticorrenti> CaricaDatiAziendeCC(int IDAnagrafica)
        {
            ObservableCollection<Conticorrenti> listaarec = new ObservableCollection<Conticorrenti>();
            using (var context = new LibreriaDBContext())
            {
                foreach (conticorrenti item in context.conticorrenti.Where(z=>z.anagrafica.Id == IDAnagrafica))
                {
                    Conticorrenti newaz = new Conticorrenti();
                    newaz.Id = item.Id;
                    newaz.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    newaz.Iban = item.Iban;
                    newaz.swPredefinito = item.swPredefinito;
                    newaz.Intestatario = item.Intestatario;
                    newaz.Swift = item.Swift;
                    newaz.Bic = item.Bic;
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        

        public ObservableCollection<Conticorrenti> GetAziendeCC(int IDAnagrafica)
        {
            return CaricaDatiAziendeCC(IDAnagrafica);
        }
        /// <summary>
        /// Fields are assigned one by one instead of through CopiaProprieta, so only the six listed
        /// columns are stored. TCC.Anagrafica must be set, or the IdAnagrafica line throws.
        /// </summary>
        public void AggiornaAziendaCC(Conticorrenti TCC)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                conticorrenti record = context.conticorrenti.FirstOrDefault(z => z.Id == TCC.Id);
                if (record == null)
                {
                    record = new conticorrenti();
                    context.conticorrenti.Add(record);
                }
                record.Iban = TCC.Iban;
                record.IdAnagrafica = TCC.Anagrafica.Id;
                record.swPredefinito = TCC.swPredefinito;
                record.Intestatario = TCC.Intestatario;
                record.Swift = TCC.Swift;
                record.Bic = TCC.Bic;
                context.SaveChanges();
                TCC.Id = record.Id;
            }
        }

        public void CancellaAziendaCC(Conticorrenti TCC)
        {
            CancellaRecord<conticorrenti>(z => z.Id == TCC.Id);
        }
        #endregion
        #region gestione aziende appalti
        /// <summary>
        /// Refills the shared LAziendeAppalto in place. Each appalto gets AziendaCorrente as its
        /// company, its awarding body's registry, and a Commesse list built from the included rows.
        /// </summary>
        private void CaricaDatiAziendeAppalti(int IDAzienda)
        {
            LAziendeAppalto.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeappalto item in context.aziendeappalto.Include("aziende").Include("aziendeappaltocommessa")
                    .Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendeappalto newaz = new Aziendeappalto();
                    CopiaProprieta(item, newaz);
                    newaz.Azienda = AziendaCorrente;
                    // A commessa built here holds a Cantiere with only its Id.
                    // GetAziendeAppaltiCommesse resolves full sites from LAziendeCantieri instead.
                    newaz.Commesse = new ObservableCollection<Aziendeappaltocommessa>();
                    // With no awarding body, an empty Anagrafica is used so the form can bind
                    // without null checks. Saving creates a registry row only when RagionprineVane
                    // is filled.
                    if (newaz.EnteAppaltante.HasValue)
                        newaz.AnagraficaEnteAppaltante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(newaz.EnteAppaltante.Value);
                    else
                        newaz.AnagraficaEnteAppaltante = new GestioneAnagrafica.Model.Anagrafica();
                    foreach (var itemcommesse in item.aziendeappaltocommessa)
                    {
                        Aziendeappaltocommessa Tcommessa = new Aziendeappaltocommessa();
                        CopiaProprieta(itemcommesse,Tcommessa);
                        if (itemcommesse.Cantiere.HasValue)
                            Tcommessa.Cantiere = new Aziendecantieri {Id = itemcommesse.Cantiere.Value};
                        Tcommessa.CodiceCantiere = itemcommesse.CodiceCantiere;
                        Tcommessa.IdAziendeEnti = itemcommesse.IdAziendeEnti;
                        newaz.Commesse.Add(Tcommessa);
                    }
                    LAziendeAppalto.Add(newaz);
                }
            }
        }

        /// <summary>
        /// Always returns the same LAziendeAppalto instance, so an earlier result changes when
        /// another company's appalti are loaded.
        /// </summary>
        public ObservableCollection<Aziendeappalto> GetAziendeAppalti(int IDAzienda)
        {
            CaricaDatiAziendeAppalti(IDAzienda);
            return LAziendeAppalto;
        }

        public ObservableCollection<Tabelle> GetAttivitaCE()
        {
            return GestoreTabelle.GetTabelle(43, ValoreNullo.Nessuno);
        }

        /// <summary>
        /// The company id comes from TAppalto.Azienda. The awarding body is saved and linked only
        /// when its RagionprineVane is filled; with an empty name no registry row is created, and
        /// EnteAppaltante keeps what CopiaProprieta wrote.
        /// </summary>
        public void AggiornaAziendaAppalti(Aziendeappalto TAppalto)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeappalto record = context.aziendeappalto.FirstOrDefault(z => z.Id == TAppalto.Id);
                if (record == null)
                {
                    record = new aziendeappalto();
                    context.aziendeappalto.Add(record);
                }
                CopiaProprieta(TAppalto, record);
                record.IdAzienda = TAppalto.Azienda.Id;
                // A null AnagraficaEnteAppaltante throws here. Appalti from GetAziendeAppalti
                // always have one, because both branches of the loader set it.
                if (!string.IsNullOrEmpty(TAppalto.AnagraficaEnteAppaltante.RagionprineVane))
                    record.EnteAppaltante = PutAnagrafica(TAppalto.AnagraficaEnteAppaltante).Id;
                context.SaveChanges();
                TAppalto.Id = record.Id;
            }
            
        }
        /// <summary>
        /// The appalto's commesse are removed one by one, each in its own context, before the
        /// appalto itself, so no commessa is left pointing at a deleted appalto.
        /// </summary>
        public void CancellaAziendaAppalti(Aziendeappalto TAppalto)
        {
             IList<TAppoggio> LCommesse;
             using (var context = new LibreriaDBContext())
             {
                LCommesse = context.aziendeappaltocommessa.Where(z => z.IdAziendaAppalto == TAppalto.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
             }
             foreach (TAppoggio item in LCommesse)
             {
                 CancellaRecord<aziendeappaltocommessa>(z => z.Id == item.Id);
             }
             CancellaRecord<aziendeappalto>(z=>z.Id == TAppalto.Id);
        }

        
        #endregion
        #region gestione aziende appalti commesse
        /// <summary>
        /// Needs AziendaCorrente, LAziendeAppalto and LAziendeCantieri already loaded. It reads
        /// AziendaCorrente.Id, which throws when the cache is null, and it resolves each commessa's
        /// Appalto and Cantiere from those caches, leaving them null on a miss.
        /// </summary>
        private ObservableCollection<Aziendeappaltocommessa> CaricaDatiAziendeAppaltiCommesse(int IDAziendaAppalto)
        {
            var liprov = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince();
            ObservableCollection<Aziendeappaltocommessa> listaarec = new ObservableCollection<Aziendeappaltocommessa>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Refreshes CasseEdiliAzienda for the current company as a side effect. Each
                // commessa's CassaEdile is then matched by IdAziendeEnti against that list, so
                // only bodies with a building fund can match.
                CasseEdiliAzienda = CaricaCasseEdiliAzienda(AziendaCorrente.Id);
                foreach (aziendeappaltocommessa itemappcomm in context.aziendeappaltocommessa.Include("aziendeappalto").Where(z => z.aziendeappalto.Id == IDAziendaAppalto))
                {
                    Aziendeappaltocommessa newaz = new Aziendeappaltocommessa();
                    CopiaProprieta(itemappcomm, newaz);
                    newaz.Appalto = LAziendeAppalto.FirstOrDefault(z => z.Id == itemappcomm.aziendeappalto.Id);
                    newaz.CassaEdile = CasseEdiliAzienda.FirstOrDefault(x => x.Id == itemappcomm.IdAziendeEnti);
                    if (itemappcomm.Cantiere.HasValue)
                        newaz.Cantiere = LAziendeCantieri.FirstOrDefault(z => z.Id == itemappcomm.Cantiere);
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        /// <summary>
        /// The company's bodies with IdCasseEdili set, holding only Id and Descrizione. The result
        /// is an empty collection when there are none.
        /// </summary>
        public ObservableCollection<Aziendeenti> CaricaCasseEdiliAzienda(Int16 idazienda)
        {
            ObservableCollection<Aziendeenti> listaarec = new ObservableCollection<Aziendeenti>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var query = from x in context.aziendeenti
                    where (x.IdAziende == idazienda) && (x.IdCasseEdili != null)
                    select new { x.Id, x.Descrizione };
                foreach (var item in query)
                {
                    Aziendeenti newitem = new Aziendeenti();
                    newitem.Id = item.Id;
                    newitem.Descrizione = item.Descrizione;
                    listaarec.Add(newitem);
                }
                return listaarec;
            }
        }

        public ObservableCollection<Aziendeappaltocommessa> GetAziendeAppaltiCommesse(int IDAziendaAppalto)
        {
            return CaricaDatiAziendeAppaltiCommesse(IDAziendaAppalto);
        }

        /// <summary>
        /// Upserts a commessa. Appalto must be set, because its Id becomes IdAziendaAppalto.
        /// </summary>
        public void AggiornaAziendaAppaltiCommesse(Aziendeappaltocommessa TAppaltoCommessa)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeappaltocommessa record = context.aziendeappaltocommessa.FirstOrDefault(z => z.Id == TAppaltoCommessa.Id);
                if (record == null)
                {
                    record = new aziendeappaltocommessa();
                    context.aziendeappaltocommessa.Add(record);
                }
                // The site id is read from the Cantiere object before the copy and written after
                // it. The stored Cantiere is therefore that object's Id, or null, whatever
                // CopiaProprieta put in the column.
                int? wcantiere = (TAppaltoCommessa.Cantiere == null ? (int?) null : TAppaltoCommessa.Cantiere.Id);
                CopiaProprieta(TAppaltoCommessa, record);
                record.IdAziendaAppalto = TAppaltoCommessa.Appalto.Id;
                record.IdAziendeEnti = TAppaltoCommessa.IdAziendeEnti;
                record.Cantiere = wcantiere;
                context.SaveChanges();
                TAppaltoCommessa.Id = record.Id;
            }
        }
        public void CancellaAziendaAppaltiCommesse(Aziendeappaltocommessa TAppaltoCommessa)
        {
            CancellaRecord<aziendeappaltocommessa>(z=>z.Id == TAppaltoCommessa.Id);
        } 
        #endregion
        #region gestione azienda cantieri
        /// <summary>
        /// Refills the shared LAziendeCantieri in place for the company, with each site tied to
        /// AziendaCorrente.
        /// </summary>
        private void CaricaDatiAziendeCantieri(int IDAzienda)
        {
            LAziendeCantieri.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendecantieri item in context.aziendecantieri.Include("aziende").Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendecantieri newaz = new Aziendecantieri();
                    CopiaProprieta(item, newaz);
                    newaz.Azienda = AziendaCorrente;
                    LAziendeCantieri.Add(newaz);
                }
            }
        }

        public ObservableCollection<Aziendecantieri> GetAziendeCantieri(int IDAzienda)
        {
            CaricaDatiAziendeCantieri(IDAzienda);
            return LAziendeCantieri;
        }

        /// <summary>
        /// Upserts a site. The company id comes from TAziendecantieri.Azienda, which must be set.
        /// </summary>
        public void AggiornaAziendaCantiere(Aziendecantieri TAziendecantieri)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendecantieri record = context.aziendecantieri.FirstOrDefault(z => z.Id == TAziendecantieri.Id);
                if (record == null)
                {
                    record = new aziendecantieri();
                    context.aziendecantieri.Add(record);
                }
                CopiaProprieta(TAziendecantieri, record);
                record.IdAzienda = TAziendecantieri.Azienda.Id;
                context.SaveChanges();
                TAziendecantieri.Id = record.Id;
            }
        }
        public void CancellaAziendaCantiere(Aziendecantieri TAziendecantieri)
        {
            CancellaRecord<aziendecantieri>(z=>z.Id == TAziendecantieri.Id);
        } 
        #endregion
        #region gestione aziende enti
        
        /// <summary>
        /// Refills LAziendeEnti in place. It needs LTipiEnti from GetTipiEnti, LCasseedili from
        /// GetCasseEdili and the comune list of RicercaComuneProvider. A body whose TipoEnte or
        /// DAComune is not found makes .Descrizione throw, while a missing fund only leaves
        /// CassaEdile null.
        /// </summary>
        private ObservableCollection<Aziendeenti> CaricaDatiAziendeEnti(int IDAzienda)
        {
            LAziendeEnti.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeenti ente in context.aziendeenti.Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendeenti TAziendeenti = new Aziendeenti();
                    CopiaProprieta(ente, TAziendeenti);
                    TAziendeenti.Azienda = AziendaCorrente;
                    TAziendeenti.DescrizioneTipoEnte = LTipiEnti.FirstOrDefault(z => z.Id == ente.TipoEnte).Descrizione;
                    if (!string.IsNullOrEmpty(TAziendeenti.DAComune))
                        TAziendeenti.DAComuneDescrizione =
                            GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                z => z.CodiceCatastale == TAziendeenti.DAComune).Descrizione;
                    if (ente.IdCasseEdili.HasValue)
                        TAziendeenti.CassaEdile =
                            LCasseedili.FirstOrDefault(z => z.Id == ente.IdCasseEdili);
                    LAziendeEnti.Add(TAziendeenti);
                }
            }
            return LAziendeEnti;
        }

        /// <summary>
        /// Rebuilds LCasseedili with a blank first entry, Id 0 and an empty Descrizione, so a combo
        /// can offer no fund. AggiornaAziendaEnti turns Id 0 back into a null IdCasseEdili.
        /// </summary>
        private ObservableCollection<Casseedili> CaricaCassedili()
        {
            LCasseedili.Clear();
            Casseedili tcas = new Casseedili();
            tcas.Id = 0;
            tcas.Descrizione = "";
            LCasseedili.Add(tcas);
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var item in context.casseedili.Include("casseediliconticorrenti"))
                {
                    Casseedili Tc = new Casseedili();
                    Tc.Id = item.Id;
                    Tc.Descrizione = item.Descrizione;
                    Tc.ContiCorrenti = new ObservableCollection<Casseediliconticorrenti>();
                    // Each fund's account list also starts with a blank entry, with a null Id and
                    // an empty Iban, followed by its own casseediliconticorrenti rows.
                    Tc.ContiCorrenti.Add(new Casseediliconticorrenti() {Id = null, Iban = ""});
                    foreach (var itemconticorrenti in item.casseediliconticorrenti)
                    {
                        Tc.ContiCorrenti.Add(new Casseediliconticorrenti()
                        {Id = itemconticorrenti.Id, Iban = itemconticorrenti.Iban});
                    }
                    LCasseedili.Add(Tc);
                }
            }
            return LCasseedili;
        }
        public ObservableCollection<Aziendeenti> GetAziendeEnti(int IDAzienda)
        {
            return CaricaDatiAziendeEnti(IDAzienda);
        }
        /// <summary>
        /// Upserts a body for TAziendeenti.Azienda. A null CassaEdile, or one with Id 0 such as the
        /// blank entry, stores a null IdCasseEdili; any other pick stores its Id.
        /// </summary>
        public void AggiornaAziendaEnti(Aziendeenti TAziendeenti)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeenti record = context.aziendeenti.FirstOrDefault(z => z.Id == TAziendeenti.Id);
                if (record == null)
                {
                    record = new aziendeenti();
                    context.aziendeenti.Add(record);
                }
                CopiaProprieta(TAziendeenti, record);
                record.IdAziende = TAziendeenti.Azienda.Id;
                if ((TAziendeenti.CassaEdile != null) && (TAziendeenti.CassaEdile.Id != 0))
                    record.IdCasseEdili = TAziendeenti.CassaEdile.Id;
                else
                    record.IdCasseEdili = null;
                context.SaveChanges();
                TAziendeenti.Id = record.Id;
            }
        }

        public void CancellaAziendaEnti(Aziendeenti TAziendeenti)
        {
            CancellaRecord<aziendeenti>(z=>z.Id == TAziendeenti.Id);
        } 
        #endregion

        /// <summary>
        /// Replaces LTipiEnti with a new collection from table 24 on each call.
        /// CaricaDatiAziendeEnti reads this field, so this call has to come before GetAziendeEnti.
        /// </summary>
        public ObservableCollection<Tabelle> GetTipiEnti()
        {
            LTipiEnti = GestoreTabelle.GetTabelle(24);
            return LTipiEnti;
        }

        public ObservableCollection<Casseedili> GetCasseEdili()
        {
            return CaricaCassedili();
        }
        #region gestione inail posizioni
        /// <summary>
        /// Refills LAziendeInailPosizioni in place. TipoInt takes the nullable Tipo column as an
        /// int, and is set only when Tipo has a value.
        /// </summary>
        private void CaricaDatiAziendeInailPosizioni(int IDAzienda)
        {
            LAziendeInailPosizioni.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeinailposizioni aiep in context.aziendeinailposizioni.Include("aziende").Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendeinailposizioni newaz = new Aziendeinailposizioni();
                    CopiaProprieta(aiep, newaz);
                    newaz.Azienda = AziendaCorrente;
                    if (aiep.Tipo.HasValue)
                        newaz.TipoInt = aiep.Tipo;
                    LAziendeInailPosizioni.Add(newaz);
                }
            }
        }

        public ObservableCollection<Aziendeinailposizioni> GetAziendeInailPosizioni(int IDAzienda)
        {
            CaricaDatiAziendeInailPosizioni(IDAzienda);
            return LAziendeInailPosizioni;
        }
        
        /// <summary>
        /// TipoInt is cast back to byte? and written only when it has a value, so clearing TipoInt
        /// does not clear the stored Tipo.
        /// </summary>
        public void AggiornaAziendaInailPosizioni(Aziendeinailposizioni TInailPosizioni)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeinailposizioni record = context.aziendeinailposizioni.FirstOrDefault(z =>z.Id == TInailPosizioni.Id);
                if (record == null)
                {
                    record = new aziendeinailposizioni();
                    context.aziendeinailposizioni.Add(record);
                }
                CopiaProprieta(TInailPosizioni, record);
                record.IdAzienda = TInailPosizioni.Azienda.Id;
                if (TInailPosizioni.TipoInt.HasValue)
                    record.Tipo = (byte?) TInailPosizioni.TipoInt;
                context.SaveChanges();
                TInailPosizioni.Id = record.Id;
            }
        }
        /// <summary>
        /// Deletes children first. Years go one by one; then the craftsmen's yearly rows and the
        /// craftsmen go together in one context with one SaveChanges; then contributions go one by
        /// one.
        /// </summary>
        public void CancellaAziendaInailPosizioni(Aziendeinailposizioni TInailPosizioni)
        {
            IList<TAppoggio> LAnni;
            IList<TAppoggio> LContribuiti;
            using (var context = new LibreriaDBContext())
            {
                LAnni = context.aziendeinailposizionianno.Where(z => z.IdInailPosizioni == TInailPosizioni.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
            }
            foreach (TAppoggio item in LAnni)
            {
                CancellaRecord<aziendeinailposizionianno>(z=>z.Id == item.Id);
            }
            // The craftsmen's yearly rows are found through their craftsman's IdInailPosizioni.
            // They are marked for removal before their craftsmen and saved in the same call.
            using (var context = new LibreriaDBContext())
            {
                foreach (var record in context.aziendeinailartigianianno.Where(w => w.aziendeinailartigiani.IdInailPosizioni == TInailPosizioni.Id))
                    context.Remove(record);
                foreach (var record in context.aziendeinailartigiani.Where(w => w.IdInailPosizioni == TInailPosizioni.Id))
                    context.Remove(record);
                context.SaveChanges();
            }
            using (var context = new LibreriaDBContext())
            {
                LContribuiti = context.aziendeinailcontributi.Where(z => z.IdInailPosizioni == TInailPosizioni.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
            }
            foreach (TAppoggio item in LContribuiti)
            {
                CancellaRecord<aziendeinailcontributi>(z => z.Id ==item.Id);
            }
            // The position row goes last, after bridator years, craftsmen and contributions.
            CancellaRecord<aziendeinailposizioni>(z => z.Id == TInailPosizioni.Id);
        }
        #endregion
        #region gestione inail posizioni anni
        /// <summary>
        /// Needs LAziendeInailPosizioni loaded for the company: InailPosizioni is resolved from it
        /// and stays null on a miss. Anno is copied again after CopiaProprieta only when the column
        /// is non-zero.
        /// </summary>
        private ObservableCollection<Aziendeinailposizionianno> CaricaDatiAziendeInailPosizioniAnno(int IDAziendaInailPosizioni)
        {
            ObservableCollection<Aziendeinailposizionianno> listaarec = new ObservableCollection<Aziendeinailposizionianno>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeinailposizionianno Tinailposizanno in context.aziendeinailposizionianno.Where(z => z.aziendeinailposizioni.Id == IDAziendaInailPosizioni))
                {
                    Aziendeinailposizionianno newaz = new Aziendeinailposizionianno();
                    CopiaProprieta(Tinailposizanno, newaz);
                    newaz.InailPosizioni = LAziendeInailPosizioni.FirstOrDefault(z=>z.Id == Tinailposizanno.IdInailPosizioni);
                    if (Tinailposizanno.Anno != 0)
                        newaz.Anno = Tinailposizanno.Anno;
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendeinailposizionianno> GetAziendeInailPosizioniAnni(int IDAziendaInailPosizioni)
        {
            return CaricaDatiAziendeInailPosizioniAnno(IDAziendaInailPosizioni);
        }

        public void AggiornaAziendaInailPosizioniAnni(Aziendeinailposizionianno TInailPosizioniAnno)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeinailposizionianno record = context.aziendeinailposizionianno.FirstOrDefault(z => z.Id == TInailPosizioniAnno.Id);
                if (record == null)
                {
                    record = new aziendeinailposizionianno();
                    context.aziendeinailposizionianno.Add(record);
                }
                CopiaProprieta(TInailPosizioniAnno, record);
                record.IdInailPosizioni = TInailPosizioniAnno.InailPosizioni.Id;
                record.Anno = TInailPosizioniAnno.Anno;
                context.SaveChanges();
                TInailPosizioniAnno.Id = record.Id;
            }
        }
        public void CancellaAziendaInailPosizioniAnni(Aziendeinailposizionianno TInailPosizioniAnno)
        {
            CancellaRecord<aziendeinailposizionianno>(z=>z.Id == TInailPosizioniAnno.Id);
        } 
        #endregion
        #region gestione inail artigiani
        /// <summary>
        /// Builds each craftsman with his yearly rows from the included aziendeinailartigianianno,
        /// and resolves InailPosizioni from LAziendeInailPosizioni.
        /// </summary>
        private ObservableCollection<Aziendeinailartigiani> CaricaDatiAziendeInailArtigiani(int IDAziendaInailPosizioni)
        {
            ObservableCollection<Aziendeinailartigiani> listaarec = new ObservableCollection<Aziendeinailartigiani>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeinailartigiani Tinailartigiani in context.aziendeinailartigiani.Include("aziendeinailartigianianno")
                    .Where(z => z.aziendeinailposizioni.Id == IDAziendaInailPosizioni))
                {
                    Aziendeinailartigiani newaz = new Aziendeinailartigiani();
                    CopiaProprieta(Tinailartigiani, newaz);
                    newaz.InailPosizioni = LAziendeInailPosizioni.FirstOrDefault(z => z.Id == Tinailartigiani.IdInailPosizioni);
                    foreach (var aa in Tinailartigiani.aziendeinailartigianianno)
                    {
                        Aziendeinailartigianianno anual = new Aziendeinailartigianianno();
                        CopiaProprieta(aa, anual);
                        newaz.DatiAnnuali.Add(anual);
                    }
                    // When a craftsman has no yearly rows and RiduzioneL1472013 is exactly 16.48,
                    // two rows are built in memory only. The 2017 row copies the craftsman's pay,
                    // premium and reduction; the 2016 row copies pay and premium with 16.61. They
                    // reach the database only if AggiornaAziendaInailArtigiani is later called for
                    // this craftsman.
                    if (newaz.DatiAnnuali.Count() == 0 && newaz.RiduzioneL1472013 == 16.48M)
                    {
                        Aziendeinailartigianianno anual = new Aziendeinailartigianianno();
                        anual.Anno = 2017;
                        anual.RetribuzioneConvenzionale = newaz.RetribuzioneConvenzionale;
                        anual.Premio = newaz.Premio;
                        anual.RiduzioneL1472013 = newaz.RiduzioneL1472013;
                        newaz.DatiAnnuali.Add(anual);
                        // creo automaticamente il 2016
                        anual = new Aziendeinailartigianianno();
                        anual.Anno = 2016;
                        anual.RetribuzioneConvenzionale = newaz.RetribuzioneConvenzionale;
                        anual.Premio = newaz.Premio;
                        anual.RiduzioneL1472013 = 16.61M;
                        newaz.DatiAnnuali.Add(anual);
                    }
                    // Rows are reordered newest year first into a new collection, so the built
                    // pair shows 2017 before 2016.
                    newaz.DatiAnnuali =
                        new ObservableCollection<Aziendeinailartigianianno>(newaz.DatiAnnuali.OrderByDescending(o => o.Anno));
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendeinailartigiani> GetAziendeInailArtigiani(int IDAziendaInailPosizioni)
        {
            return CaricaDatiAziendeInailArtigiani(IDAziendaInailPosizioni);
        }

        /// <summary>
        /// Saves by replacement. All stored years are deleted and saved, the craftsman is upserted,
        /// and then every item of DatiAnnuali is inserted again.
        /// </summary>
        public void AggiornaAziendaInailArtigiani(Aziendeinailartigiani TInailArtigiani)
        {
            using (var context = new LibreriaDBContext())
            {
                foreach (var record in context.aziendeinailartigianianno.Where(w => w.IdInailArtigiani == TInailArtigiani.Id))
                    context.Remove(record);
                context.SaveChanges();
                aziendeinailartigiani record2 =
                    context.aziendeinailartigiani.FirstOrDefault(z => z.Id == TInailArtigiani.Id);
                if (record2 == null)
                {
                    record2 = new aziendeinailartigiani();
                    context.aziendeinailartigiani.Add(record2);
                }
                CopiaProprieta(TInailArtigiani, record2);
                record2.IdInailPosizioni = TInailArtigiani.InailPosizioni.Id;
                // This save gives a new craftsman his Id before the yearly rows are attached
                // through his navigation.
                context.SaveChanges();
                foreach (
                    var r in
                        TInailArtigiani.DatiAnnuali)
                {
                    aziendeinailartigianianno recordanno = new aziendeinailartigianianno();
                    CopiaProprieta(r, recordanno);
                    // Id is reset to 0 so each yearly row is inserted as new, even when it came
                    // from the database with an Id that was just deleted.
                    recordanno.Id = 0;
                    record2.aziendeinailartigianianno.Add(recordanno);
                }
                context.SaveChanges();
                TInailArtigiani.Id = record2.Id;
            }
        }
        /// <summary>
        /// The yearly rows are removed and saved first. CancellaRecord then deletes the craftsman
        /// in a context of its own.
        /// </summary>
        public void CancellaAziendaInailArtigiani(Aziendeinailartigiani TInailArtigiani)
        {
            using (var context = new LibreriaDBContext())
            {
                foreach (var record in context.aziendeinailartigianianno.Where(w => w.IdInailArtigiani == TInailArtigiani.Id))
                    context.Remove(record);
                context.SaveChanges();
            }
            CancellaRecord<aziendeinailartigiani>(z => z.Id == TInailArtigiani.Id);
        }
        #endregion
        #region gestione inail contributi
        /// <summary>
        /// Contributions of one position. Each is tied to the matching item of
        /// LAziendeInailPosizioni, or to null when that cache lacks it.
        /// </summary>
        private ObservableCollection<Aziendeinailcontributi> CaricaDatiAziendeInailContributi(int IDAziendaInailPosizioni)
        {
            ObservableCollection<Aziendeinailcontributi> listaarec = new ObservableCollection<Aziendeinailcontributi>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeinailcontributi Tinailcontributi in context.aziendeinailcontributi.Where(z => z.aziendeinailposizioni.Id == IDAziendaInailPosizioni))
                {
                    Aziendeinailcontributi newaz = new Aziendeinailcontributi();
                    CopiaProprieta(Tinailcontributi, newaz);
                    newaz.InailPosizioni = LAziendeInailPosizioni.FirstOrDefault(z => z.Id == Tinailcontributi.IdInailPosizioni);
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendeinailcontributi> GetAziendeInailContributi(int IDAziendaInailPosizioni)
        {
            return CaricaDatiAziendeInailContributi(IDAziendaInailPosizioni);
        }

        public void AggiornaAziendaInailContributi(Aziendeinailcontributi TInailContributi)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeinailcontributi record = context.aziendeinailcontributi.FirstOrDefault(z =>z.Id == TInailContributi.Id);
                if (record == null)
                {
                    record = new aziendeinailcontributi();
                    context.aziendeinailcontributi.Add(record);
                }
                CopiaProprieta(TInailContributi, record);
                record.IdInailPosizioni = TInailContributi.InailPosizioni.Id;
                context.SaveChanges();
                TInailContributi.Id = record.Id;
            }
        }
        public void CancellaAziendaInailContributi(Aziendeinailcontributi TInailContributi)
        {
            CancellaRecord<aziendeinailcontributi>(z=>z.Id == TInailContributi.Id);
        } 
        #endregion
        #region gestione azienda sedi
        /// <summary>
        /// Each site's registry is reloaded by id through GestioneAnagraficaProvider, so a site
        /// whose anagrafica navigation is null throws. Azienda is the cached AziendaCorrente.
        /// </summary>
        private ObservableCollection<Aziendesedi> CaricaDatiAziendeSedi(int IDAzienda)
        {
            ObservableCollection<Aziendesedi> listaarec = new ObservableCollection<Aziendesedi>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendesedi itemsede in context.aziendesedi.Include("aziende").Include("anagrafica").Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendesedi newaz = new Aziendesedi();
                    CopiaProprieta(itemsede, newaz);
                    newaz.Azienda = AziendaCorrente;
                    newaz.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(itemsede.anagrafica.Id);
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendesedi> GetAziendeSedi(int IDAzienda)
        {
            return CaricaDatiAziendeSedi(IDAzienda);
        }

        /// <summary>
        /// The site's registry is saved first through PutAnagrafica in its own context. The
        /// returned entity is then assigned as the navigation before this context saves.
        /// </summary>
        public void AggiornaAziendaSedi(Aziendesedi TAziendesedi)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendesedi record = context.aziendesedi.FirstOrDefault(z => z.Id == TAziendesedi.Id);
                if (record == null)
                {
                    record = new aziendesedi();
                    context.aziendesedi.Add(record);
                }
                CopiaProprieta(TAziendesedi, record);
                record.IdAziende = TAziendesedi.Azienda.Id;
                record.anagrafica = PutAnagrafica(TAziendesedi.Anagrafica);
                context.SaveChanges();
                TAziendesedi.Id = record.Id;
            }
        }
        public void CancellaAziendaSedi(Aziendesedi TAziendesedi)
        {
            CancellaRecord<aziendesedi>(z=>z.Id == TAziendesedi.Id);
        } 
        #endregion
        #region gestione aziende attività
        /// <summary>
        /// Refills LAziendeAttivita in place. It fills the comune description from
        /// RicercaComuneProvider, the company from AziendaCorrente, and CespitiGruppo and
        /// CespitiSpecie from the lists of GetGestioneAttivita.
        /// </summary>
        private ObservableCollection<Aziendeattivita> CaricaDatiAziendeAttivita(int IDAzienda)
        {
            LAziendeAttivita.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeattivita attivita in context.aziendeattivita.Include("aziende").Where(z => z.aziende.Id == IDAzienda))
                {
                    Aziendeattivita TAziendeattivita = new Aziendeattivita();
                    CopiaProprieta(attivita, TAziendeattivita);
                    if (!string.IsNullOrEmpty(TAziendeattivita.DAComuneLavoro))
                    {
                        // An unknown comune code makes FirstOrDefault return null and .Descrizione
                        // throw NullReferenceException. The exception is caught and the
                        // description left empty, so one bad code does not stop the load.
                        try
                        {
                            TAziendeattivita.DAComuneDescrizione =
                                GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                    z => z.CodiceCatastale == TAziendeattivita.DAComuneLavoro).Descrizione;
                        }
                        catch (NullReferenceException)
                        {
                            TAziendeattivita.DAComuneDescrizione = string.Empty;
                        }
                    }
                    TAziendeattivita.Azienda = AziendaCorrente;
                    if (attivita.CespitiGruppo.HasValue)
                        TAziendeattivita.CespitiGruppo =
                            LCespitiGruppi.FirstOrDefault(z => z.Id == attivita.CespitiGruppo);
                    if (attivita.CespitiSpecie.HasValue)
                        TAziendeattivita.CespitiSpecie =
                            LCespitiSpecie.FirstOrDefault(z => z.Id == attivita.CespitiSpecie);
                    LAziendeAttivita.Add(TAziendeattivita);
                }
            }
            return LAziendeAttivita;
        }

        /// <summary>
        /// Reads tassonomiabilanci from the files database, keeping rows with a null Tipo and using
        /// Tassonomia as Codice.
        /// </summary>
        internal ObservableCollection<Tabelle> GetTassonomie()
        {
            ObservableCollection<Tabelle> ltassonomie = new ObservableCollection<Tabelle>();
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                var queryDaPD = context.tassonomiabilanci.Where(Tasso => Tasso.Tipo == null).Select(z => new {z.Id, z.Tassonomia, z.Descrizione});
                foreach (var item in queryDaPD)
                {
                    ltassonomie.Add(new Tabelle()
                            { Id = item.Id, Codice = item.Tassonomia, Descrizione = item.Descrizione });
                }
            }
            return ltassonomie;
        }

        public ObservableCollection<Aziendeattivita> GetAziendeAttivita(int IDAzienda)
        {
            return CaricaDatiAziendeAttivita(IDAzienda);
        }

        /// <summary>
        /// Clears each list before filling it, so repeated calls do not duplicate entries.
        /// Activities loaded before the first call get null CespitiGruppo and CespitiSpecie.
        /// </summary>
        public void GetGestioneAttivita()
        {
            LAtecofin2004.Clear();
            LAtecofin2007.Clear();
            LAtecofin2025.Clear();
            LUfficiIva.Clear();
            using (var context = new LibreriaFilesContext())
            {
                foreach (var item in context.atecofin.Where(x => x.Codice != null))
                {
                    // Only 2004, 2007 and 2025 are kept, each in its own list; rows of any other
                    // year are skipped.
                    switch (item.Anno)
                    {
                        case 2004:
                        case 2007:
                        case 2025:
                            var atecofin = new TAppoggio();
                            atecofin.Id = item.Id;
                            atecofin.Codice = item.Codice;
                            atecofin.Descrizione = item.Descrizione;
                            if (item.Anno == 2004)
                                LAtecofin2004.Add(atecofin);
                            else if (item.Anno == 2007)
                                LAtecofin2007.Add(atecofin);
                            else if (item.Anno == 2025)
                                LAtecofin2025.Add(atecofin);
                            break;
                    }
                }
                foreach (ufficifinanziari item in context.ufficifinanziari.Where(z => z.Tipo == "U"))
                {
                    var ufffin = new Ufficifinanziari();
                    ufffin.Id = item.Id;
                    ufffin.Codice = item.Codice;
                    ufffin.CodiceBis = item.CodiceBis;
                    // Denominazione is trimmed into Descrizione, and a null Denominazione would
                    // throw here.
                    ufffin.Descrizione = item.Denominazione.Trim();
                    LUfficiIva.Add(ufffin);
                }
            }
            // Groups and species share the cespitigruppi table, told apart by Tipo "G" and "S";
            // rows with any other Tipo are not read.
            LCespitiSpecie.Clear();
            LCespitiGruppi.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (var Tcespitigruppi in context.cespitigruppi.Where(z => z.Tipo == "G" || z.Tipo == "S"))
                {
                    var cespiti = new CespitiGruppi();
                    cespiti.Id = Tcespitigruppi.Id;
                    cespiti.Codice = Tcespitigruppi.Codice;
                    cespiti.Descrizione = Tcespitigruppi.Descrizione;
                    if (Tcespitigruppi.Tipo == "G")
                        LCespitiGruppi.Add(cespiti);
                    else
                    {
                        // Species rows need their parent group already in LCespitiGruppi. Rows
                        // arrive in database order, so a species read before bridator group gets a null
                        // IdParent. A species with no parent makes cespitigruppi_IdParent null and
                        // throws.
                        cespiti.IdParent = LCespitiGruppi.FirstOrDefault(z => z.Id == Tcespitigruppi.cespitigruppi_IdParent.Id);
                        LCespitiSpecie.Add(cespiti);
                    }
                }
            }
        }

        /// <summary>
        /// Returns a new, unsorted list of every entibilaterali row with Id, Codice and
        /// Descrizione. GetRitenuteenti does the same for ritenuteenti.
        /// </summary>
        public ObservableCollection<TAppoggio> GetEntibilaterali()
        {
            ObservableCollection<TAppoggio> ltassonomie = new ObservableCollection<TAppoggio>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var element in context.entibilaterali)
                {
                    var item = new TAppoggio();
                    item.Id = element.Id;
                    item.Codice = element.Codice;
                    item.Descrizione = element.Descrizione;
                    ltassonomie.Add(item);
                }
            }
            return ltassonomie;
        }

        public ObservableCollection<TAppoggio> GetRitenuteenti()
        {
            ObservableCollection<TAppoggio> ltassonomie = new ObservableCollection<TAppoggio>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var element in context.ritenuteenti)
                {
                    var item = new TAppoggio();
                    item.Id = element.Id;
                    item.Codice = element.Codice;
                    item.Descrizione = element.Descrizione;
                    ltassonomie.Add(item);
                }
            }
            return ltassonomie;
        }

        public ObservableCollection<CespitiGruppi> GetCespitiGruppi()
        {
            return LCespitiGruppi;
        }

        public ObservableCollection<CespitiGruppi> GetCespitiSpecie()
        {
            return LCespitiSpecie;
        }

        /// <summary>
        /// Upserts an activity for TAziendeattivita.Azienda. Cespiti picks that are null or have Id
        /// 0 are not written. EntiBilateraliSigla 0 and IdCentroCosto 0 are stored as null; for
        /// IdCentroCosto, 0 is the Id of the blank first entry in GetCentriCosto.
        /// </summary>
        public void AggiornaAziendaAttivita(Aziendeattivita TAziendeattivita)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeattivita record = context.aziendeattivita.FirstOrDefault(z => z.Id == TAziendeattivita.Id);
                if (record == null)
                {
                    record = new aziendeattivita();
                    context.aziendeattivita.Add(record);
                }
                CopiaProprieta(TAziendeattivita, record);
                record.IdAziende = TAziendeattivita.Azienda.Id;
                if ((TAziendeattivita.CespitiGruppo != null) && (TAziendeattivita.CespitiGruppo.Id != 0))
                    record.CespitiGruppo = TAziendeattivita.CespitiGruppo.Id;
                if ((TAziendeattivita.CespitiSpecie != null) && (TAziendeattivita.CespitiSpecie.Id != 0))
                    record.CespitiSpecie = TAziendeattivita.CespitiSpecie.Id;
                if (TAziendeattivita.EntiBilateraliSigla != null && TAziendeattivita.EntiBilateraliSigla == 0)
                    record.EntiBilateraliSigla = null;
                if (TAziendeattivita.IdCentroCosto == 0)
                   record.IdCentroCosto = null;
                context.SaveChanges();
                TAziendeattivita.Id = record.Id;
            }
        }

        /// <summary>
        /// Removes the activity's yearly data, contracts and body links, each row in its own
        /// context, before the activity row.
        /// </summary>
        public void CancellaAziendaAttivita(Aziendeattivita TAziendeattivita)
        {
            IList<TAppoggio> LAnnuali, LContratti, LEnti;
            using (var context = new LibreriaDBContext())
            {
                LAnnuali = context.aziendeattivitadatiannuali.Where(z => z.IdAttivita == TAziendeattivita.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
                LContratti = context.aziendeattivitacontratti.Where(z => z.IdAttivita == TAziendeattivita.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
                LEnti = context.aziendeattivitaenti.Where(z => z.IdAttivita == TAziendeattivita.Id)
                    .Select(c => new TAppoggio { Id = c.Id }).ToList();
            }
            foreach (TAppoggio item in LAnnuali)
            {
                CancellaRecord<aziendeattivitadatiannuali>(z=>z.Id == item.Id);
            }
            foreach (TAppoggio item in LContratti)
            {
                CancellaRecord<aziendeattivitacontratti>(z=>z.Id == item.Id);
            }
            foreach (TAppoggio item in LEnti)
            {
                CancellaRecord<aziendeattivitaenti>(z => z.Id == item.Id);
            }
            CancellaRecord<aziendeattivita>(z => z.Id == TAziendeattivita.Id);
        } 
        #endregion
        #region gestione aziende attività dati annuali
        /// <summary>
        /// Attivita is taken from LAziendeAttivita, so GetAziendeAttivita must have run for the
        /// company. The obliged and delegated registries are reloaded only when their ids are set.
        /// </summary>
        private ObservableCollection<Aziendeattivitadatiannuali> CaricaDatiAziendeAA(int IDAziendaAttivita)
        {
            ObservableCollection<Aziendeattivitadatiannuali> listaarec = new ObservableCollection<Aziendeattivitadatiannuali>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendeattivitadatiannuali attivitaannuali in context.aziendeattivitadatiannuali.Where(z => z.IdAttivita == IDAziendaAttivita))
                {
                    Aziendeattivitadatiannuali newaz = new Aziendeattivitadatiannuali();
                    CopiaProprieta(attivitaannuali, newaz);
                    // IntraSezioneDogana is shown as six digits with leading zeros, so 1234
                    // becomes "001234". A null or 0 value leaves UfficioDogana as CopiaProprieta
                    // left it.
                    if (!FunzioniNumeriche.IsNullOrZero(newaz.IntraSezioneDogana))
                        newaz.UfficioDogana = newaz.IntraSezioneDogana.Value.ToString("000000");
                    newaz.Attivita = LAziendeAttivita.FirstOrDefault(z => z.Id == attivitaannuali.IdAttivita);
                    if (attivitaannuali.IdAnagraficaObbligato.HasValue)
                    {
                        newaz.AnagraficaObbligato =
                             GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(attivitaannuali.IdAnagraficaObbligato.Value);
                        newaz.RagSocAnagraficaObbligato = newaz.AnagraficaObbligato.RagionprineVane;
                    }
                    if (attivitaannuali.IdAnagraficaDelegato.HasValue)
                    {
                        newaz.AnagraficaDelegato =
                             GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(attivitaannuali.IdAnagraficaDelegato.Value);
                        newaz.RagSocAnagraficaDelegato = newaz.AnagraficaDelegato.RagionprineVane;
                    }
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        /// <summary>
        /// Sorted newest year first into a new collection.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> GetAziendeAA(int IDAziendaAttivita)
        {
            var listaarec = CaricaDatiAziendeAA(IDAziendaAttivita);
            return new ObservableCollection<Aziendeattivitadatiannuali>(listaarec.OrderByDescending(x => x.Anno));
        }


        /// <summary>
        /// The customs string is parsed back into IntraSezioneDogana on the caller's object before
        /// the copy. Attivita must be set. A null obliged or delegated registry stores a null id.
        /// </summary>
        public void AggiornaAziendaAA(Aziendeattivitadatiannuali TAziendeattivitaAnnuali)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeattivitadatiannuali record = context.aziendeattivitadatiannuali.FirstOrDefault(z => z.Id == TAziendeattivitaAnnuali.Id);
                if (record == null)
                {
                    record = new aziendeattivitadatiannuali();
                    context.aziendeattivitadatiannuali.Add(record);
                }
                // Convert.ToInt32 turns "001234" back into 1234. An empty string gives null, and a
                // non-numeric string throws FormatException before anything is saved.
                if (!string.IsNullOrEmpty(TAziendeattivitaAnnuali.UfficioDogana))
                    TAziendeattivitaAnnuali.IntraSezioneDogana = Convert.ToInt32(TAziendeattivitaAnnuali.UfficioDogana);
                else
                    TAziendeattivitaAnnuali.IntraSezioneDogana = null;
                CopiaProprieta(TAziendeattivitaAnnuali, record);
                record.IdAttivita = TAziendeattivitaAnnuali.Attivita.Id;
                if (TAziendeattivitaAnnuali.AnagraficaObbligato != null)
                    record.IdAnagraficaObbligato = TAziendeattivitaAnnuali.AnagraficaObbligato.Id;
                else
                    record.IdAnagraficaObbligato = null;
                if (TAziendeattivitaAnnuali.AnagraficaDelegato != null)
                    record.IdAnagraficaDelegato = TAziendeattivitaAnnuali.AnagraficaDelegato.Id;
                else
                    record.IdAnagraficaDelegato = null;
                context.SaveChanges();
                TAziendeattivitaAnnuali.Id = record.Id;
            }
        }
        public void CancellaAziendaAA(Aziendeattivitadatiannuali TAziendeattivitaAnnuali)
        {
            CancellaRecord<aziendeattivitadatiannuali>(z=>z.Id == TAziendeattivitaAnnuali.Id);
        }
        #endregion
        #region gestione aziende attività contratti

        /// <summary>
        /// Contract links of an activity, resolved against LAziendeAttivita and LAziendeContratti.
        /// GetContratti must have run, or Contratto stays null.
        /// </summary>
        private ObservableCollection<Aziendeattivitacontratti> CaricaDatiAziendeAC(int IDAziendaAttivita)
        {
            ObservableCollection<Aziendeattivitacontratti> listaarec = new ObservableCollection<Aziendeattivitacontratti>();
            using (var context = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendeattivitacontratti contrattoapp in
                    context.aziendeattivitacontratti.Where(z => z.IdAttivita == IDAziendaAttivita))
                {
                    var newaz = new Aziendeattivitacontratti();
                    newaz.Id = contrattoapp.Id;
                    newaz.Attivita = LAziendeAttivita.FirstOrDefault(z => z.Id == contrattoapp.IdAttivita);
                    newaz.Contratto = LAziendeContratti.FirstOrDefault(z => z.Id == contrattoapp.IdContratto);
                    newaz.swPredefinito = contrattoapp.swPredefinito;
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendeattivitacontratti> GetAziendeAC(int IDAziendaAttivita)
        {
            return CaricaDatiAziendeAC(IDAziendaAttivita);
        }

        /// <summary>
        /// Refills LAziendeContratti in place with every contract, turning the numeric Codice into
        /// a string.
        /// </summary>
        public ObservableCollection<TAppoggio> GetContratti()
        {
            LAziendeContratti.Clear();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (contratti record in context.contratti)
                {
                    TAppoggio item = new TAppoggio();
                    item.Id = record.Id;
                    item.Codice = record.Codice.ToString();
                    item.Descrizione = record.Descrizione;
                    LAziendeContratti.Add(item);
                }
            }
            return LAziendeContratti;
        }

        /// <summary>
        /// Only the activity id, the contract id and swPredefinito are stored; Attivita and
        /// Contratto must both be set.
        /// </summary>
        public void AggiornaAziendaAC(Aziendeattivitacontratti TAziendeattivitacontratti)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeattivitacontratti record = context.aziendeattivitacontratti.FirstOrDefault(z => z.Id == TAziendeattivitacontratti.Id);
                if (record == null)
                {
                    record = new aziendeattivitacontratti();
                    context.aziendeattivitacontratti.Add(record);
                }
                record.IdAttivita = TAziendeattivitacontratti.Attivita.Id;
                record.IdContratto = TAziendeattivitacontratti.Contratto.Id;
                record.swPredefinito = TAziendeattivitacontratti.swPredefinito;
                context.SaveChanges();
                TAziendeattivitacontratti.Id = record.Id;
            }
        }
        public void CancellaAziendaAC(Aziendeattivitacontratti TAziendeattivitacontratti)
        {
            CancellaRecord<aziendeattivitacontratti>(z=>z.Id == TAziendeattivitacontratti.Id);
        } 
        #endregion
        #region gestione aziende enti attività
        /// <summary>
        /// Body links of an activity. AziendeEnti comes from LAziendeEnti, so GetAziendeEnti must
        /// have run for the company.
        /// </summary>
        private ObservableCollection<Aziendeattivitaenti> CaricaDatiAziendeAE(int IDAziendaAttivita)
        {
            ObservableCollection<Aziendeattivitaenti> listaarec = new ObservableCollection<Aziendeattivitaenti>();
            using (var context = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendeattivitaenti ente in 
                    context.aziendeattivitaenti.Where(z => z.IdAttivita == IDAziendaAttivita ))
                {
                    var newaz = new Aziendeattivitaenti();
                    newaz.Id = ente.Id;
                    newaz.Attivita = LAziendeAttivita.FirstOrDefault(z => z.Id == ente.IdAttivita);
                    newaz.AziendeEnti = LAziendeEnti.FirstOrDefault(z => z.Id == ente.IdAziendeEnti);
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        public ObservableCollection<Aziendeattivitaenti> GetAziendeAE(int IDAziendaAttivita)
        {
            return CaricaDatiAziendeAE(IDAziendaAttivita);
        }

        public ObservableCollection<Aziendeentiintegrazioni> GetIntegrazioni(int idaziendaente)
        {
            LIntegrazioni = new ObservableCollection<Aziendeentiintegrazioni>();
            using (var context = new LibreriaDBContext())
            {
                foreach (var item in context.aziendeentiintegrazioni.Where(x => x.IdAziendeenti == idaziendaente))
                {
                    var record = new Aziendeentiintegrazioni();
                    record.AnnoFine = item.AnnoFine;
                    record.AnnoInizio = item.AnnoInizio;
                    record.CodiceDM = item.CodiceDM;
                    record.Dipendenti = item.Dipendenti;
                    record.Id = item.Id;
                    record.IdAziendeenti = item.IdAziendeenti;
                    record.Imponibile = item.Imponibile;
                    record.Importo = item.Importo;
                    record.MeseFine = item.MeseFine;
                    record.MeseInizio = item.MeseInizio;
                    record.Valore = item.Valore;
                    LIntegrazioni.Add(record);
                }
                return LIntegrazioni;
            }
        }

        /// <summary>
        /// IdAziendeenti is set only on a new row, so an existing row never moves to another body.
        /// The Id is written back only when Salvadati reports success, and that same flag is
        /// returned.
        /// </summary>
        public bool AggiornaIntegrazione(Aziendeentiintegrazioni item)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeentiintegrazioni record = context.aziendeentiintegrazioni.FirstOrDefault(x => x.Id == item.Id);
                if (record == null)
                {
                    record = new aziendeentiintegrazioni();
                    record.IdAziendeenti = item.IdAziendeenti;
                    context.aziendeentiintegrazioni.Add(record);
                }
                record.AnnoFine = item.AnnoFine;
                record.AnnoInizio = item.AnnoInizio;
                record.CodiceDM = item.CodiceDM;
                record.Dipendenti = item.Dipendenti;
                record.Imponibile = item.Imponibile;
                record.Importo = item.Importo;
                record.MeseFine = item.MeseFine;
                record.MeseInizio = item.MeseInizio;
                record.Valore = item.Valore;
                bool risp = Salvadati(context);
                if (risp)
                    item.Id = record.Id;
                return risp;
            }
        }

        /// <summary>
        /// Returns false when no row has the Id; otherwise returns the result of Salvadati.
        /// </summary>
        public bool CancellaIntegrazione(Aziendeentiintegrazioni item)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeentiintegrazioni record = context.aziendeentiintegrazioni.FirstOrDefault(x => x.Id == item.Id);
                if (record != null)
                {
                    context.aziendeentiintegrazioni.Remove(record);
                    return Salvadati(context);
                }
                else
                    return false;
            }
        }

        /// <summary>
        /// Reads every codicidm row from the files database into a new collection.
        /// </summary>
        public ObservableCollection<Codicidm> GetCodiciDM()
        {
            ObservableCollection<Codicidm> listcodici = new ObservableCollection<Codicidm>();
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                foreach (var x in context.codicidm)
                {
                    var record = new Codicidm();
                    record.Al = x.Al;
                    record.Codice = x.Codice;
                    record.Dal = x.Dal;
                    record.Descrizione = x.Descrizione;
                    record.IndiceTag = x.IndiceTag;
                    record.swFlagRichiesta1 = x.swFlagRichiesta1;
                    record.swFlagRichiesta2 = x.swFlagRichiesta2;
                    record.swFlagRichiesta3 = x.swFlagRichiesta3;
                    record.swFlagRichiesta4 = x.swFlagRichiesta4;
                    listcodici.Add(record);
                }
                return listcodici;
            }
        }


        public ObservableCollection<Aziendeentireferenteunico> CaricaAziendeEntiReferenteUnico(int idaziendaente)
        {
            var listaarec = new ObservableCollection<Aziendeentireferenteunico>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var ente in
                    context.aziendeentireferenteunico.Where(z => z.IdAziendeEnti == idaziendaente))
                {
                    var newaz = new Aziendeentireferenteunico();
                    CopiaProprieta(ente, newaz);
                    listaarec.Add(newaz);
                }
            }
            return listaarec;
        }

        /// <summary>
        /// Works like AggiornaIntegrazione. IdAziendeEnti is assigned on a new row before
        /// CopiaProprieta, the Id goes back to the caller only on success, and the result of
        /// Salvadati is returned.
        /// </summary>
        public bool AggiornaAziendeEntiReferenteUnico(Aziendeentireferenteunico TAziendeEntiReferenteUnico)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeentireferenteunico record = context.aziendeentireferenteunico.FirstOrDefault(z => z.Id == TAziendeEntiReferenteUnico.Id);
                if (record == null)
                {
                    record = new aziendeentireferenteunico();
                    record.IdAziendeEnti = TAziendeEntiReferenteUnico.IdAziendeEnti;
                    context.aziendeentireferenteunico.Add(record);
                }
                CopiaProprieta(TAziendeEntiReferenteUnico,record);
                bool risp = Salvadati(context);
                if (risp)
                    TAziendeEntiReferenteUnico.Id = record.Id;
                return risp;
            }
        }

        public bool CancellaAziendeEntiReferenteUnico(Aziendeentireferenteunico TAziendeEntiReferenteUnico)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeentireferenteunico record = context.aziendeentireferenteunico.FirstOrDefault(z => z.Id == TAziendeEntiReferenteUnico.Id);
                if (record != null)
                {
                    context.aziendeentireferenteunico.Remove(record);
                    return Salvadati(context);
                }
                return false;
            }
        }

        /// <summary>
        /// Stores only the activity id and the body id of the link; Attivita and AziendeEnti must
        /// both be set.
        /// </summary>
        public void AggiornaAziendaAE(Aziendeattivitaenti TAziendeattivitaenti)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeattivitaenti record =
                    context.aziendeattivitaenti.FirstOrDefault(z => z.Id == TAziendeattivitaenti.Id);
                if (record == null)
                {
                    record = new aziendeattivitaenti();
                    context.aziendeattivitaenti.Add(record);
                }
                record.IdAttivita = TAziendeattivitaenti.Attivita.Id;
                record.IdAziendeEnti = TAziendeattivitaenti.AziendeEnti.Id;
                context.SaveChanges();
                TAziendeattivitaenti.Id = record.Id;
            }
        }
        public void CancellaAziendaAE(Aziendeattivitaenti TAziendeattivitaenti)
        {
            CancellaRecord<aziendeattivitaenti>(z=>z.Id == TAziendeattivitaenti.Id);
        } 
        #endregion
        #region gestione 770
        /// <summary>
        /// Fills a new Anagraficadati770 from the row of this registry, or returns it as
        /// constructed when no row exists.
        /// </summary>
        internal Anagraficadati770 GetDati770(int id)
        {
            Model.Anagraficadati770 dati770 = new Model.Anagraficadati770();
            using (var context = new LibreriaDBContext())
            {
                Libreria.Model.anagraficadati770 record = context.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == id);
                if (record != null)
                    CopiaProprieta(record, dati770);
            }
            return dati770;
        }

        internal ObservableCollection<Codiciiva> LeggiCodiciIva()
        {
            ObservableCollection<Codiciiva> listacodici = new ObservableCollection<Codiciiva>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (var item in context.codiciiva)
                {
                    var record = new Model.Codiciiva();
                    CopiaProprieta(item, record);
                    listacodici.Add(record);
                }
            }
            return listacodici;
        }

        /// <summary>
        /// An IdAnagrafica of 0 on the object means a new row: the object is given idanagrafica,
        /// and the row is added after the copy. Any other value looks the row up by that registry
        /// id.
        /// </summary>
        internal void Aggiorna770(Anagraficadati770 itemdarec, int idanagrafica)
        {
            bool incorso = false;
            using (var context = new LibreriaDBContext())
            {
                anagraficadati770 record = null;
                if (itemdarec.IdAnagrafica == 0)
                {
                    record = new anagraficadati770();
                    itemdarec.IdAnagrafica = idanagrafica;
                    incorso = true;
                }
                else
                    record =
                        context.anagraficadati770.FirstOrDefault(
                            z => z.IdAnagrafica == itemdarec.IdAnagrafica);
                CopiaProprieta(itemdarec, record);
                if (incorso)
                    context.anagraficadati770.Add(record);
                bool risp = Salvadati(context);
            }
        }

        /// <summary>
        /// Removes the registry's 770 row when there is one; Salvadati is called either way.
        /// </summary>
        internal void Cancella770(Anagraficadati770 Dati770)
        {
            using (var context = new LibreriaDBContext())
            {
                anagraficadati770 record =
                    context.anagraficadati770.FirstOrDefault(z => z.IdAnagrafica == Dati770.IdAnagrafica);
                if (record != null)
                    context.anagraficadati770.Remove(record);
                Salvadati(context);
            }
        } 
        #endregion
        #region gestione parcellazione
        /// <summary>
        /// Returns null when the company has no parcellazione row, otherwise a copy of it.
        /// </summary>
        public Aziendeparcellazione GetDatiParcellazione(Int16 idazienda)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeparcellazione record =
                    context.aziendeparcellazione.FirstOrDefault(x => x.IdAzienda == idazienda);
                if (record == null)
                    return null;
                else
                {
                    var item = new Aziendeparcellazione();
                    CopiaProprieta(record, item);
                    return item;
                }
            }
        }

        /// <summary>
        /// Upserts by Id and then writes the row Id back to item.
        /// </summary>
        public void AggiornaParcellazione(Aziendeparcellazione item)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeparcellazione record = context.aziendeparcellazione.FirstOrDefault(x => x.Id == item.Id);
                if (record == null)
                {
                    record = new aziendeparcellazione();
                    context.aziendeparcellazione.Add(record);
                }
                CopiaProprieta(item, record);
                Salvadati(context);
                item.Id = record.Id;
            }
        }

        public void CancellaParcellazione(int idparcellazione)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendeparcellazione record = context.aziendeparcellazione.FirstOrDefault(x => x.Id == idparcellazione);
                if (record != null)
                    context.aziendeparcellazione.Remove(record);
                Salvadati(context);
            }
        } 
        #endregion

        /// <summary>
        /// Deletes the first matching row of T and returns true, or returns false when none
        /// matches. The predicate is a Func, not an expression, so FirstOrDefault is the in-memory
        /// LINQ one: rows of the set are read and tested until a match. Each call uses and saves
        /// its own context, so the Cancella methods above commit row by row.
        /// </summary>
        public bool CancellaRecord<T>(Func<T, bool> predicate) where T : class
        {
            bool risp = false;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                T record = context.Set<T>().FirstOrDefault(predicate);
                if (record != null)
                {
                    context.Remove(record);
                    context.SaveChanges();
                    risp = true;
                }
            }
            return risp;
        }

        /// <summary>
        /// CasseEdiliAzienda as last refreshed by GetAziendeAppaltiCommesse; it is empty before
        /// that call.
        /// </summary>
        public ObservableCollection<Aziendeenti> GetCasseEdiliAzienda()
        {
            return CasseEdiliAzienda;
        }

        /// <summary>
        /// Returns the highest CodiceCantiere among the company's commesse plus one, or 1 when none
        /// has a code. With codes 3 and 7 it returns 8.
        /// </summary>
        internal Int16 CodiceCommessa(Int16 idazienda)
        {
            Int16 nextcodice = 1;
            using (var context = new LibreriaDBContext())
            {
                var il =
                    context.aziendeappaltocommessa.Where(
                        x => (int)x.aziendeappalto.aziende.Id == idazienda && x.CodiceCantiere != null);
                if (il != null)
                {
                    if (il.Count() != 0)
                    {
                        Int16? codice = il.OrderByDescending(o => o.CodiceCantiere).First().CodiceCantiere;
                        if (codice != null)
                        {
                            nextcodice = (Int16)codice;
                            nextcodice++;
                        }
                    }
                }
                return nextcodice;
            }
        }
        
        /// <summary>
        /// Copies a picked image to the server share and returns only bridator file name. If the user
        /// refuses to overwrite, the copy is skipped but the name is still returned.
        /// </summary>
        private string CorreggiImmagine(string immagineorigine)
        {
            // The target folder is Immagini under the shared folder of the server named in
            // InfoGlobali. It is created on every call, even when no image is given.
            string dirimmagini = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini";
            if (!Directory.Exists(dirimmagini))
                Directory.CreateDirectory(dirimmagini);
            string risp = string.Empty;
            if (!string.IsNullOrEmpty(immagineorigine))
            {
                // A name that is not an existing file, such as a bare name already stored, is
                // returned unchanged. An existing file returns only its file name, so a path
                // ending in logo.png gives logo.png, whether or not the copy happens.
                if (File.Exists(immagineorigine))
                {
                    FileInfo fi = new FileInfo(immagineorigine);
                    risp = fi.Name;
                    string immaginedest = dirimmagini + "\\" + fi.Name;
                    // If a file of that name is already on the share, the user is asked whether to
                    // replace it. Answering No sets the target to the source, which skips the copy
                    // below.
                    if (File.Exists(immaginedest))
                        if (MessageBox.Show("Il file esiste! Vuoi sostituirlo?", InfoGlobali.TitoloMessaggio,
                                            MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) ==
                            MessageBoxResult.No)
                            immaginedest = immagineorigine;
                    if (immagineorigine != immaginedest)
                    {
                        try
                        {
                            File.Copy(immagineorigine, immaginedest, true);
                        }
                        catch (IOException ioe)
                        {
                            // A copy failure is shown to the user unless the source path contains
                            // ALLEGATI in any letter case. Either way the file name is still
                            // returned.
                            if (!(immagineorigine.ToUpper().Contains("ALLEGATI")))
                                MessageBox.Show(ioe.Message);
                        }
                    }
                }
                else
                    risp = immagineorigine;
            }
            return risp;
        }

        /// <summary>
        /// True when an aziendeattivitadatiannuali row exists for the year. The idazienda argument
        /// is compared with IdAttivita, so callers pass an activity id.
        /// </summary>
        internal bool EsistonoDatiAnnuali(int idazienda, int anno)
        {
            using (var context = new LibreriaDBContext())
            {
                return context.aziendeattivitadatiannuali.FirstOrDefault(x => x.IdAttivita == idazienda && x.Anno == anno) !=
                       null;
            }
        }

        /// <summary>
        /// Builds one print row per company with code, tax codes, name, address and town, then
        /// sorts the rows by Codice.
        /// </summary>
        internal ObservableCollection<AziendeStampa> CaricaAziendeStampa()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltabdenum = GestoreTabelle.GetTabelle("DENOMURBAN");
            ObservableCollection<AziendeStampa> listaarec = new ObservableCollection<AziendeStampa>();
            using (var context = new LibreriaDBContext())
            {
                var query =
                    context.aziende.Include("anagrafica");
                foreach (var item in query)
                {
                    AziendeStampa itemaz = new AziendeStampa();
                    itemaz.Id = item.Id;
                    itemaz.Codice = item.Codice;
                    itemaz.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    itemaz.PartitaIva = item.anagrafica.PartitaIva;
                    itemaz.RagionprineVane = item.anagrafica.RagionprineVane;
                    itemaz.Indirizzo = item.anagrafica.IndirizzoLegale;
                    // When TipologiaIndirizzoLegale is set and found in DENOMURBAN, the address is
                    // the trimmed prefix, the street and the civic number: prefix "X   ", street
                    // "Y" and number "5" give "X Y 5". With no tipology, the address is the street
                    // alone, without the number.
                    if (!FunzioniNumeriche.IsNullOrZero(item.anagrafica.TipologiaIndirizzoLegale))
                    {
                        Tabelle temp =
                            ltabdenum.FirstOrDefault(
                                z => z.Id == item.anagrafica.TipologiaIndirizzoLegale);
                        if (temp != null)
                            itemaz.Indirizzo = temp.Descrizione.TrimEnd() + " ";
                        itemaz.Indirizzo = itemaz.Indirizzo + item.anagrafica.IndirizzoLegale;
                        if (!String.IsNullOrEmpty(item.anagrafica.NumeroCivicoLegale))
                            itemaz.Indirizzo = itemaz.Indirizzo + " " + item.anagrafica.NumeroCivicoLegale;
                    }
                    // LocalitaCompleta comes from GestioneAnagrafica.Varie.DescrizioneComune for
                    // the legal comune code.
                    itemaz.LocalitaCompleta = GestioneAnagrafica.Varie.DescrizioneComune(item.anagrafica.ComuneLegale);
                    listaarec.Add(itemaz);
                }
            }
            var newlist = new ObservableCollection<AziendeStampa>(listaarec.OrderBy(o => o.Codice));
            return newlist;
        }

        /// <summary>
        /// True when a studio row points at this registry.
        /// </summary>
        internal bool isProfessionista(int idanagrafica)
        {
            using (var context = new LibreriaDBContext())
            {
                return context.studio.FirstOrDefault(x => x.IdAnagrafica == idanagrafica) != null;
            }
        }

        /// <summary>
        /// True when the number of rapportilavorovarianti of the activity that use this contract is
        /// zero.
        /// </summary>
        internal bool checkContratti(int idcontrattto, int idattivita)
        {
            using (var context = new LibreriaDBContext())
            {
                return context.rapportilavorovarianti.Count(
                    x => x.IdAziendeAttivita == idattivita && x.IdContratto == idcontrattto) <= 0;
            }
        }

        /// <summary>
        /// Starts with a blank entry whose Id is null. It then adds the pay-item selections with a
        /// null Tipo from the activity's predefined contract. Only the blank entry is returned when
        /// the activity has no predefined contract.
        /// </summary>
        internal ObservableCollection<VociPagaSelezioni> GetStruttureVociPaga(int idaziendeattivita)
        {
            ObservableCollection<VociPagaSelezioni> listapaga = new ObservableCollection<VociPagaSelezioni>();
            listapaga.Add(new VociPagaSelezioni() {Id = null, Descrizione = ""});
            using (var context = new LibreriaDBContext())
            {
                var contratto =
                    context.aziendeattivitacontratti.Include("contratti")
                        .FirstOrDefault(x => x.IdAttivita == idaziendeattivita && x.swPredefinito == true);
                if (contratto != null)
                {
                    foreach (var item in context.vocipagaselezioni.Where(x=>x.IdContratto == contratto.contratti.Id && x.Tipo == null))
                    {
                        var record = new VociPagaSelezioni();
                        record.Id = item.Id;
                        record.Descrizione = item.Descrizione;
                        listapaga.Add(record);
                    }
                }
                return listapaga;
            }
        }

        /// <summary>
        /// Every testalistinoparcella row, projected in the query to Id, Codice and Descrizione.
        /// </summary>
        internal ObservableCollection<Testalistinoparcella> GetListiniCedolini()
        {
            using (var context = new LibreriaDBContext())
            {
                return new ObservableCollection<Testalistinoparcella>((from listini in context.testalistinoparcella
                    select new Testalistinoparcella()
                    {
                        Id = listini.Id,
                        Codice = listini.Codice,
                        Descrizione = listini.Descrizione,
                    }));
            }
        }

        /// <summary>
        /// Built like GetStruttureVociPaga: a blank entry with Id 0, then the integrazioni of the
        /// activity's predefined contract, if there is one.
        /// </summary>
        internal ObservableCollection<Tabelle> GetTipiIntegrazioni(int id)
        {
            ObservableCollection<Tabelle> listapaga = new ObservableCollection<Tabelle>();
            listapaga.Add(new Tabelle {Id = 0, Descrizione = ""});
            using (var context = new LibreriaDBContext())
            {
                var contratto =
                    context.aziendeattivitacontratti.Include("contratti")
                        .FirstOrDefault(x => x.IdAttivita == id && x.swPredefinito == true);
                if (contratto != null)
                {
                    foreach (var item in context.integrazioni.Where(x=>x.IdContratto == contratto.contratti.Id))
                    {
                        var record = new Tabelle();
                        record.Id = item.Id;
                        record.Descrizione = item.Descrizione;
                        listapaga.Add(record);
                    }
                }
                return listapaga;
            }
        }

        /// <summary>
        /// Each role needs a matching ADEMPIMENTISTUDIO code and a studio in LStudio, which the
        /// constructor filled. First throws when either is missing.
        /// </summary>
        internal ObservableCollection<Aziendestudio> CaricaRuoliStudio(Int16 idazienda)
        {
            ObservableCollection<Tabelle> ltabellaruoli = GestoreTabelle.GetTabelle("ADEMPIMENTISTUDIO");
            ObservableCollection<Studio> lstudi = GetStudio();
            ObservableCollection<Aziendestudio> listaarec = new ObservableCollection<Aziendestudio>();
            using (var context = new LibreriaDBContext())
            {
                foreach (aziendestudio record in
                    context.aziendestudio.Where(x => x.IdAziende == idazienda))
                {
                    Aziendestudio item = new Aziendestudio();
                    CopiaProprieta(record, item);
                    item.DescrizioneRuolo = ltabellaruoli.First(x => x.Codice == record.Utilizzo).Descrizione;
                    // The studio id and name are joined by a space, so id 3 named A gives "3 A".
                    item.DescrizioneStudio = item.IdStudio.ToString() + " " + lstudi.First(x => x.Id == item.IdStudio).RagionprineVane;
                    listaarec.Add(item);
                }
            }
            return listaarec;
        }

        /// <summary>
        /// The row is added only when its Id is 0 after CopiaProprieta. An item with a non-zero Id
        /// and no stored row is therefore not inserted, and SaveChanges writes nothing for it.
        /// </summary>
        public void AggiornaRuoloStudio(Aziendestudio item)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendestudio record = context.aziendestudio.FirstOrDefault(z => z.Id == item.Id);
                if (record == null)
                {
                    record = new aziendestudio();
                }
                CopiaProprieta(item, record);
                if (record.Id == 0)
                    context.aziendestudio.Add(record);
                context.SaveChanges();
                item.Id = record.Id;
            }
        }

        /// <summary>
        /// SaveChanges runs even when no row matched, in which case it saves nothing.
        /// </summary>
        public void CancellaRuoloStudio(int id)
        {
            using (var context = new LibreriaDBContext())
            {
                aziendestudio record = context.aziendestudio.FirstOrDefault(z => z.Id == id);
                if (record != null)
                    context.aziendestudio.Remove(record);
                context.SaveChanges();
            }
        }

        /// <summary>
        /// Merges each listed insurance position into the position idelementonuovo, then deletes
        /// the listed one. Each listed item is handled on bridator own in the same context and saved
        /// step by step, so a failure part-way leaves the earlier items already merged. If lista
        /// contains idelementonuovo itself, that position is removed at the end of bridator pass.
        /// </summary>
        internal void AccorpaPosizioni(int idelementonuovo,
                                       ObservableCollection<Aziendeinailposizioni> lista)
        {
            // One context serves the whole merge. Each step calls SaveChanges before the next
            // query runs, so the database lookups below see the rows already moved.
            using (var context = new LibreriaDBContext())
            {
                foreach (var item in lista)
                {
                    bool incanc = true;
                    int idelementodaaccorpare = item.Id;
                    // per ogi posizione INAIL Accorpata
                    // Accorpo gli anni dell'azienda 
                    aziendeinailposizioni ikeyold =
                     context.aziendeinailposizioni.First(ob => ob.Id == idelementodaaccorpare);
                    // Both positions are read with First, which throws when either id is missing.
                    // ikeynew is read again on every pass of the loop.
                    aziendeinailposizioni ikeynew =
                    context.aziendeinailposizioni.First(ob => ob.Id == idelementonuovo);
                    // calcolo delle variant OK
                    var varianti =
                        context.rapportilavorovarianti.Where(
                            tvariante => tvariante.IdPosizioneInail == idelementodaaccorpare);
                    // The work-relation variants and then the payslips of the old position are
                    // pointed at the new one, each group saved on its own.
                    foreach (var tvariante in varianti)
                        tvariante.IdPosizioneInail = idelementonuovo;
                    context.SaveChanges();
                    var cecedolini = context.cedolini.Where(Tced => Tced.IdPosizioneInail == idelementodaaccorpare);
                    foreach (var tpistorico in cecedolini)
                        tpistorico.IdPosizioneInail = idelementonuovo;
                    context.SaveChanges();
                    //calcolo degli anni Ok
                    var anni =
                        context.aziendeinailposizionianno.Where(Tanno => Tanno.IdInailPosizioni == idelementodaaccorpare).ToList();
                    // A year moves to the new position unless that position already has the same
                    // Anno in the database. In that case the old year row is removed instead.
                    foreach (var itema in anni)
                    {
                        if (context.aziendeinailposizionianno.FirstOrDefault(z=> z.IdInailPosizioni==idelementonuovo && z.Anno == itema.Anno)!=null)
                            context.Remove(itema);
                        else
                            itema.IdInailPosizioni = idelementonuovo;
                    }
                    context.SaveChanges();
                   
                    //calcolo dei 10sm
                    var lTiep10sm = context.inail10sm.Where(T10sm => T10sm.IdInailPosizioni == idelementodaaccorpare);
                    // inail10sm rows are moved without any check.
                    foreach (Libreria.Model.inail10sm tiep10sm in lTiep10sm)
                        tiep10sm.IdInailPosizioni = idelementonuovo;
                    context.SaveChanges();
                    // inizio i dati contributivi
                    if (!FunzioniNumeriche.IsNullOrZero(ikeyold.VoceTariffa)
                        || FunzioniNumeriche.IsNullOrZero(ikeynew.VoceTariffa))
                    {
                        // Contributions are merged only when the old position has a VoceTariffa or
                        // the new one has none. When only the new position has a VoceTariffa, the
                        // old contributions are left where they are.
                        var dacorreggere =
                            context.aziendeinailcontributi.Where(
                                    Tcontrib => Tcontrib.IdInailPosizioni == idelementodaaccorpare).ToList();
                        foreach (var itemc in dacorreggere)
                        {
                            aziendeinailcontributi eledacorreggere =
                                context.aziendeinailcontributi.FirstOrDefault(
                                    ob =>
                                    ob.IdInailPosizioni == idelementonuovo &&
                                    ob.Sigla == itemc.Sigla);
                            // When the new position already has a contribution with the same
                            // Sigla, bridator 10sm associative rows are pointed at the surviving
                            // contribution before the duplicate is removed. Otherwise the row is
                            // moved as a whole.
                            if (eledacorreggere != null)
                            {
                                // inizio a cambiare l'id nel 10sm
                                var letcs10sm = context.inail10smcontributiassociativi.Where(Tsmc => Tsmc.IdInailContributi == itemc.Id);
                                foreach (var tcs10sm in letcs10sm)
                                    tcs10sm.IdInailContributi = eledacorreggere.Id;
                                // quando ho finito devo incanellare il contributo
                                context.Remove(itemc);
                            }
                            else
                                itemc.IdInailPosizioni = idelementonuovo;
                        }
                        context.SaveChanges();
                    }
                    //incomincio i dati degli artigiani
                    var datiartigiani =
                        context.aziendeinailartigiani.Where(Tcontrib => Tcontrib.IdInailPosizioni == idelementodaaccorpare)
                            .ToList();
                    // Craftsmen are matched by CodiceFiscale. On a match, the surviving craftsman
                    // receives the old one's inail10smartigiani rows and the years he lacks, a
                    // year he already has is dropped, and the old craftsman is removed. Without a
                    // match, the craftsman moves as a whole.
                    foreach (var itemc in datiartigiani)
                    {
                        aziendeinailartigiani eledacorreggere =
                            context.aziendeinailartigiani.FirstOrDefault(
                                x => x.IdInailPosizioni == idelementonuovo && x.CodiceFiscale == itemc.CodiceFiscale);
                        if (eledacorreggere != null)
                        {
                            // inizio a cambiare l'id nel 10sm
                            var letcs10sm = context.inail10smartigiani.Where(Tsmc => Tsmc.IdInailArtigiani == itemc.Id).ToList();
                            foreach (var tcs10sm in letcs10sm)
                                tcs10sm.IdInailArtigiani = eledacorreggere.Id;
                            var datianni =
                                context.aziendeinailartigianianno.Where(Tanno => Tanno.IdInailArtigiani == itemc.Id).ToList();
                            foreach (var itema in datianni)
                                if (context.aziendeinailartigianianno.FirstOrDefault(x => x.IdInailArtigiani == eledacorreggere.Id && x.Anno == itema.Anno) != null)
                                    context.Remove(itema);
                                else
                                    itema.IdInailArtigiani = eledacorreggere.Id;   
                            // quando ho finito devo incanallare il contributo
                            context.Remove(itemc);
                        }
                        else
                            itemc.IdInailPosizioni = idelementonuovo;
                    }
                    // All craftsman changes are saved together before the old position is removed.
                    context.SaveChanges();
                    // incanc is always true here, so the old position is always deleted after bridator
                    // children have been moved.
                    if (incanc)
                    {
                        context.Remove(ikeyold);
                        context.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Adds a blank entry with Id 0, then sorts by Descrizione. The empty description sorts
        /// ahead of non-empty ones, so the blank stays first unless some centre has a null
        /// Descrizione.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCentriCosto()
        {
            ObservableCollection<Tabelle> listacentri = new ObservableCollection<Tabelle>();
            listacentri.Add(new Tabelle { Id = 0, Descrizione = "" });
            using (var context = new LibreriaDBContext())
            {
                foreach (var centri in context.centricosto)
                    listacentri.Add(new Tabelle { Id = centri.Id, Descrizione = centri.Descrizione });
            }
            ObservableCollection<Tabelle> newlist = new ObservableCollection<Tabelle>(listacentri.OrderBy(o => o.Descrizione));
            return newlist;
        
        }
        #region telematici
        /// <summary>
        /// Reads the controllitelematici row with this Codice from the files database, or returns
        /// null when there is none.
        /// </summary>
        public ControlliTelematici.Model.ControlliTelematici GetControllo(string codice)
        {
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                ControlliTelematici.Model.ControlliTelematici itemarec = null;
                controllitelematici record = context.controllitelematici.FirstOrDefault(x => x.Codice == codice);
                if (record != null)
                { 
                    itemarec = new ControlliTelematici.Model.ControlliTelematici();
                    CopiaProprieta(record, itemarec);
                }
                return itemarec;
            }
        }


        /// <summary>
        /// Writes csc and ca to every body whose Matricola starts with matricola, so a short prefix
        /// updates many rows. Commas are removed from ca, so "12,34" is stored as "1234"; ca must
        /// not be null.
        /// </summary>
        internal void AggiornaCaratteristiche(string matricola, string csc, string ca)
        {
            using (var context = new LibreriaDBContext())
            {
                var query = context.aziendeenti.Where(x => x.Matricola.StartsWith(matricola));
                foreach (var item in query)
                {
                    item.Csc = csc;
                    item.CodAutorizzazione = ca.Replace(",", "");
                }
                context.SaveChanges();
            }
        }
        #endregion
        #region arretrati e caratteristiche contributive
        /// <summary>
        /// The payslips of the activities linked to a body whose competence month (yyyymm) falls
        /// between da and a, with the worker, the qualification and the footer of each.
        /// </summary>
        private static List<(cedolini Cedolino, int Mese, rapportilavorovarianti Variante, anagrafica Lavoratore, qualifiche Qualifica, cedolinipiede Piede)> CedoliniEnte(LibreriaDBContext context, int idente, int da, int a)
        {
            // The activity ids linked to the body are fetched first and passed as a list, which
            // the payslip query turns into an IN filter. da and a are inclusive yyyymm bounds on
            // cedolinitipi.MeseCompetenza.
            var attivita = context.aziendeattivitaenti.Where(x => x.IdAziendeEnti == idente).Select(x => x.IdAttivita).ToList();
            // The first projection runs in the database. AsEnumerable switches to memory before
            // the tuple is built, because tuple literals are not allowed in expression trees.
            // Piede is the first cedolinipiede row or null. CalcoloArretratiParitaGenere changes
            // footers from this list and saves them through the same context.
            return context.cedolini
                .Where(x => attivita.Contains(x.rapportilavorovarianti.IdAziendeAttivita) && x.cedolinitipi.MeseCompetenza >= da && x.cedolinitipi.MeseCompetenza <= a)
                .Select(x => new { Cedolino = x, Mese = x.cedolinitipi.MeseCompetenza, Variante = x.rapportilavorovarianti, Lavoratore = x.rapportilavorovarianti.rapportilavoro.anagrafica, Qualifica = x.rapportilavorovarianti.qualifiche, Piede = x.cedolinipiede.FirstOrDefault() })
                .AsEnumerable()
                .Select(x => (x.Cedolino, x.Mese, x.Variante, x.Lavoratore, x.Qualifica, x.Piede))
                .ToList();
        }

        /// <summary>
        /// Builds one print row for a payslip; a missing qualification leaves Qualifica null.
        /// </summary>
        private static RiduzioneEdiliStampa RigaStampa(anagrafica lavoratore, qualifiche qualifica, int mese, decimal imponibile, decimal importo)
        {
            return new RiduzioneEdiliStampa { CodiceFiscale = lavoratore.CodiceFiscale, RagionprineVane = lavoratore.RagionprineVane, Mese = mese, Qualifica = qualifica?.QualificaAssicurativa, Imponibile = imponibile, Importo = importo };
        }

        /// <summary>
        /// The first day of a competence month written as yyyymm.
        /// </summary>
        public static DateTime PrimoGiorno(int annomese)
        {
            // annomese / 100 is the year and annomese % 100 is the month. A month part outside 1
            // to 12 makes the DateTime constructor throw ArgumentOutOfRangeException.
            return new DateTime(annomese / 100, annomese % 100, 1);
        }

        /// <summary>
        /// Rate points of the building-workers' reduction, as the monthly payslip counts them:
        /// unemployment, TFR, family allowance, CIG, sickness and maternity contributions; the
        /// employee's extraordinary CIG share is left out above 15 employees, 0.30 is left out
        /// with an unemployment contribution, and the TFR contribution when the TFR goes to a
        /// fund or the treasury.
        /// </summary>
        public static decimal PuntiRiduzioneEdili(qualifichecontributi contributi, decimal? cigstraordinariadipendente, int? forza, bool tfrversato)
        {
            // With CtrDs 1.00, CtrTfr 0.20, CtrCuaf 0.50, CtrCig 2.00, sickness plus maternity
            // 0.30, forza 10 and the TFR kept, the sum is 4.00 less 0.30, which gives 3.70.
            decimal? punti = contributi.CtrDs.AggiungiValore(contributi.CtrTfr);
            punti = punti.AggiungiValore(contributi.CtrCuaf).AggiungiValore(contributi.CtrCig);
            // forza is nullable, and a null headcount compares false, so nothing is taken off.
            if (forza > 15) punti = punti.SottraiValore(cigstraordinariadipendente);
            punti = punti.AggiungiValore(contributi.CtrMalattia).AggiungiValore(contributi.CtrMaternita);
            if (!contributi.CtrDs.IsNullOrZero()) punti = punti.SottraiValore(0.30M);
            // TFR is added at the start and taken out again here, so with tfrversato the TFR
            // contribution counts zero.
            if (tfrversato) punti = punti.SottraiValore(contributi.CtrTfr);
            return punti.ToDecimal();
        }

        /// <summary>
        /// Points and reduction are both percentages, hence the division by 10000: 2000.00 with
        /// 5.0 points at 11.50% gives 11.50.
        /// </summary>
        public static decimal QuotaRiduzioneEdili(decimal imponibile, decimal punti, decimal percentuale)
        {
            // Rounds to the cent with the default midpoint rule of Math.Round for decimals, which
            // rounds halves to even: 0.125 becomes 0.12.
            return Math.Round(imponibile * punti * percentuale / 10000, 2);
        }

        /// <summary>
        /// Arrears of the building-workers' reduction: for each full-time manual worker's payslip of
        /// the period, the reduction at the rate in force in the registration month, less what the
        /// payslip already took. Rows with nothing due are left out.
        /// </summary>
        public void RiduzioneEdili(RiduzioneEdili riduzione, ObservableCollection<RiduzioneEdiliStampa> stampa)
        {
            // Start and end become yyyymm integers, month 4 of year Y giving Y*100+4, so the range
            // check in CedoliniEnte is a plain integer comparison.
            int da = riduzione.AnnoInizio * 100 + riduzione.MeseInizio;
            int a = riduzione.AnnoFine * 100 + riduzione.MeseFine;
            DateTime registrazione = new DateTime(riduzione.AnnoRegistrazione, riduzione.MeseRegistrazione, 1);
            using (var context = new LibreriaDBContext())
            {
                foreach (var riga in CedoliniEnte(context, riduzione.IdAziendeEnti, da, a))
                {
                    // A payslip is skipped when the qualification is missing or its TipoMalattia
                    // is not "O", or when there is no footer. It is also skipped when
                    // PercentualePartTime is set to anything but 100; a null percentage counts as
                    // full time.
                    if (riga.Qualifica == null || riga.Qualifica.TipoMalattia != "O" || riga.Piede == null) continue;
                    if (riga.Cedolino.PercentualePartTime != null && riga.Cedolino.PercentualePartTime != 100) continue;
                    DateTime mese = PrimoGiorno(riga.Mese);
                    // The qualification's contributions are the ones with the latest Decorrenza
                    // not after the payslip month. The sector's rate uses the latest Decorrenza
                    // not after the registration month. No match for either, or a zero rate, skips
                    // the payslip.
                    var contributi = context.qualifichecontributi.Where(x => x.IdQualifica == riga.Qualifica.Id && x.Decorrenza <= mese).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
                    var settore = context.settoricontributi.Where(x => x.IdSettore == riga.Qualifica.IdSettore && x.Decorrenza <= registrazione).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
                    if (contributi == null || settore == null || settore.RiduzioneEdili.IsNullOrZero()) continue;
                    // The TFR counts as paid out when either the fund accrual or the treasury
                    // accrual on the footer is non-zero.
                    bool tfrversato = !riga.Piede.AccantonamentoTfrFondo.IsNullOrZero() || !riga.Piede.AccantonamentoTfrTesoreria.IsNullOrZero();
                    decimal imponibile = riga.Piede.ImponibilprineVane.ToDecimal();
                    // The amount due is the computed reduction less the RiduzioneEdili already on
                    // the footer. With 11.50 computed, 4.00 already taken gives 7.50, while 12.00
                    // taken gives -0.50, which the next check drops.
                    decimal importo = QuotaRiduzioneEdili(imponibile, PuntiRiduzioneEdili(contributi, settore.CtrCigStraordinariaDipendente, riduzione.Forza, tfrversato), settore.RiduzioneEdili.Value) - riga.Piede.RiduzioneEdili.ToDecimal();
                    if (importo > 0)
                        stampa.Add(RigaStampa(riga.Lavoratore, riga.Qualifica, riga.Mese, imponibile, importo));
                }
            }
        }

        /// <summary>
        /// Shares an amount among the rows in proportion to their taxable pay, to the cent; the
        /// last row takes what rounding leaves, so the shares always add up to the amount.
        /// </summary>
        public static void RipartisciImporto(IList<RiduzioneEdiliStampa> righe, decimal importo)
        {
            // With rows taxed 1000, 2000 and 3000 and 100.00 to share, the first two get 16.67 and
            // 33.33, and the last gets 100.00 - 50.00 = 50.00. The total must be non-zero whenever
            // there is more than one row; CalcoloArretratiParitaGenere keeps only rows with
            // positive taxable pay. An empty list assigns nothing.
            decimal totale = righe.Sum(x => x.Imponibile);
            decimal assegnato = 0;
            for (int i = 0; i < righe.Count; i++)
            {
                righe[i].Importo = i == righe.Count - 1 ? importo - assegnato : Math.Round(importo * righe[i].Imponibile / totale, 2);
                assegnato += righe[i].Importo;
            }
        }

        /// <summary>
        /// Arrears of the gender-equality exemption: the amount is shared among the worker-months
        /// of the period by taxable pay, and each worker's total is written on their payslip of
        /// the registration month, where there is one.
        /// </summary>
        public void CalcoloArretratiParitaGenere(int idente, int da, int a, int registrazione, decimal importo, ObservableCollection<RiduzioneEdiliStampa> stampa)
        {
            // Shares the amount over the period's payslips and writes each worker's total on the
            // footer of the registration month. It then saves and appends the shares to stampa.
            using (var context = new LibreriaDBContext())
            {
                var righe = CedoliniEnte(context, idente, da, a).Where(x => x.Piede != null && x.Piede.ImponibilprineVane > 0).ToList();
                // With no payslip of positive taxable pay, or an amount of zero or less, nothing
                // is saved and stampa is left unchanged.
                if (righe.Count == 0 || importo <= 0) return;
                // quote[i] is built from righe[i], so after RipartisciImporto the two lists line
                // up by index; the grouping below relies on that.
                var quote = righe.Select(x => RigaStampa(x.Lavoratore, x.Qualifica, x.Mese, x.Piede.ImponibilprineVane.Value, 0)).ToList();
                RipartisciImporto(quote, importo);
                // registrazione is both bounds, so only payslips of that single yyyymm month are
                // read.
                var registrati = CedoliniEnte(context, idente, registrazione, registrazione).Where(x => x.Piede != null).ToList();
                // Shares are grouped by IdRapportoLavoro, so a worker with payslips in three
                // months gets the sum of three shares.
                foreach (var lavoratore in righe.Select((x, i) => (x.Variante.IdRapportoLavoro, quote[i].Importo)).GroupBy(x => x.IdRapportoLavoro))
                {
                    // FirstOrDefault over value tuples returns a default tuple when the worker has
                    // no payslip that month; its Piede is null, so that worker is skipped. Only
                    // the first matching payslip is written, and the sum replaces any earlier
                    // EsoneroArretratoParitaGenere instead of adding to it.
                    var cedolino = registrati.FirstOrDefault(x => x.Variante.IdRapportoLavoro == lavoratore.Key);
                    if (cedolino.Piede != null) cedolino.Piede.EsoneroArretratoParitaGenere = lavoratore.Sum(x => x.Importo);
                }
                // Salvadati saves the footers changed above through the context that read them.
                Salvadati(context);
                foreach (var quota in quote) stampa.Add(quota);
            }
        }

        /// <summary>
        /// Arrears of the residual solidarity fund for the months of this year before the current
        /// one: each payslip's taxable pay at the fund rate for the body's fund and headcount, in
        /// total and for the employee's share. A body with no fund has none.
        /// </summary>
        public ObservableCollection<ArretratiFondoResidualeStampa> ArretratiFondoResidualeStampa(short idazienda, int idente)
        {
            var lista = new ObservableCollection<ArretratiFondoResidualeStampa>();
            // The period runs from January of the current year to the month before today's. In
            // January a is yyyy00, below da, so no payslip matches and the list stays empty.
            int da = DateTime.Today.Year * 100 + 1;
            int a = DateTime.Today.Year * 100 + DateTime.Today.Month - 1;
            using (var context = new LibreriaDBContext())
            {
                var ente = context.aziendeenti.FirstOrDefault(x => x.Id == idente && x.IdAziende == idazienda);
                // The body must belong to idazienda and have a non-zero IdFondoSolidarietaINPS;
                // otherwise an empty list is returned.
                if (ente == null || ente.IdFondoSolidarietaINPS.IsNullOrZero()) return lista;
                foreach (var riga in CedoliniEnte(context, idente, da, a))
                {
                    if (riga.Piede == null || riga.Piede.ImponibilprineVane.IsNullOrZero()) continue;
                    DateTime mese = PrimoGiorno(riga.Mese);
                    // The two ContributoFondo calls differ only in their last argument. A payslip
                    // whose first rate is 0 is skipped. Each amount is taxable pay times rate over
                    // 100, rounded to the cent, so 2000.00 at 0.45 gives 9.00.
                    decimal aliquota = LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(riga.Variante.IdQualifica, mese, ente.ForzaSemestrePrecedente, false, ente.IdFondoSolidarietaINPS, ente.CodAutorizzazione, 1);
                    if (aliquota == 0) continue;
                    decimal aliquotadipendente = LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(riga.Variante.IdQualifica, mese, ente.ForzaSemestrePrecedente, false, ente.IdFondoSolidarietaINPS, ente.CodAutorizzazione, 3);
                    decimal imponibile = riga.Piede.ImponibilprineVane.Value;
                    lista.Add(new ArretratiFondoResidualeStampa
                    {
                        IdRapportoLavoro = riga.Variante.IdRapportoLavoro,
                        CodiceFiscale = riga.Lavoratore.CodiceFiscale,
                        RagionprineVane = riga.Lavoratore.RagionprineVane,
                        Mese = riga.Mese,
                        Qualifica = riga.Qualifica?.QualificaAssicurativa,
                        Imponibile = imponibile,
                        Importo = Math.Round(imponibile * aliquota / 100, 2),
                        ImportoDipendente = Math.Round(imponibile * aliquotadipendente / 100, 2)
                    });
                }
            }
            return lista;
        }

        /// <summary>
        /// A UniEmens file of the INPS positions (matricola, ten characters) of the current
        /// company, or of every company when tutte is set, for the validator to return their
        /// contribution characteristics.
        /// </summary>
        internal Addons.DenunceMensili GetDatiRecuperoCaratContr(short idazienda, bool tutte)
        {
            var aziende = new List<Addons.Azienda>();
            using (var context = new LibreriaDBContext())
            {
                // With tutte set, the filter ignores idazienda and reads every company with its
                // bodies.
                foreach (var azienda in context.aziende.Include("anagrafica").Include("aziendeenti").Where(x => tutte || x.Id == idazienda))
                {
                    // Only bodies with TipoEnte 1215 and a Matricola of at least ten characters
                    // qualify, and longer values are cut to their first ten. A company with no
                    // such body is left out.
                    var posizioni = azienda.aziendeenti.Where(x => x.TipoEnte == 1215 && x.Matricola != null && x.Matricola.Length >= 10)
                        .Select(x => new Addons.PosContributiva { Matricola = x.Matricola.Substring(0, 10) }).ToArray();
                    if (posizioni.Length == 0) continue;
                    // AnnoMeseDenuncia is today's year and month in the form yyyy-MM.
                    aziende.Add(new Addons.Azienda { AnnoMeseDenuncia = DateTime.Today.ToString("yyyy-MM"), CFAzienda = azienda.anagrafica.CodiceFiscale, RagSocAzienda = azienda.anagrafica.RagionprineVane, PosContributiva = posizioni });
                }
            }
            return new Addons.DenunceMensili { Azienda = aziende.ToArray() };
        }
        #endregion
    }
}
