/*
 * Loads the data behind the payroll ledger from the database: pay items, firms, activities,
 * employees and saved payslips, each mapped into the model classes used by the UI. Each public
 * method opens its own LibreriaDBContext, runs a query, and copies the entity values into new
 * model objects before the context is disposed. The one piece of shared state is the pair of
 * pay-item lists, filled by the constructor. CaricaDatiCedolini relies on those lists to resolve
 * each payslip row's pay item. Payslip loading takes a caller-supplied dictionary that collects
 * the payslip ids and returns the employee data built for each one. The class also handles
 * numbering, the ledger lock and the lookups used when payslips are emailed.
 */
#region Using

using LibroUnico.Model;

using Libreria;
using Libreria.DataContext;
using Libreria.Model;

using CalcoloCedolini.Model;

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;

using Anagrafica = Libreria.Model.anagrafica;
using Dipendenti = CalcoloCedolini.Model.Dipendenti;

#endregion

namespace LibroUnico.DataAccess
{
    /// <summary>
    /// Provider for the ledger screens. An instance holds the pay-item catalogue read at
    /// construction, so a long-lived instance keeps using that snapshot.
    /// </summary>
    public class LibroUnicoProvider
    {
        // variabili per le voci di paga
        private ObservableCollection<Vocipaga> ListaVociPaga = new ObservableCollection<Vocipaga>();
        /// <summary>
        /// Automatic pay items, with their vocipagacalcoli rows included. The lists are split on
        /// whether TipoVoceAutomatica is null, so a given item lands in this list or in
        /// ListaVociPaga, never both.
        /// </summary>
        private ObservableCollection<Vocipaga> ListaVociPagaAutomatiche = new ObservableCollection<Vocipaga>();

        /// <summary>
        /// The pay items are loaded here because CaricaDatiCedolini looks up every payslip row
        /// against them. Without them, every row with a non-zero IdVoce would be dropped.
        /// </summary>
        public LibroUnicoProvider()
        {
            // all'inizializzazione carico le voci di paga
            CaricaVociPaga();
        }

        /// <summary>
        /// Splits the pay items into two cached lists on TipoVoceAutomatica: null means a manual
        /// item, any value means an automatic one, loaded with bridator vocipagacalcoli. Both lists are
        /// filled once per provider instance, so items added later in the database are not seen
        /// until a new provider is built.
        /// </summary>
        private void CaricaVociPaga()
        {
            // Clearing both lists first means a repeated call replaces the catalogue rather than
            // appending duplicate items.
            ListaVociPaga.Clear();
            ListaVociPagaAutomatiche.Clear();

            // The context exists only for this method. The values are copied into model objects,
            // so nothing returned depends on the context after it is disposed.
            using (var context = new LibreriaDBContext())
            {
                //tabella voci paga
                var querydatiambiente = from p in context.vocipaga where p.TipoVoceAutomatica == null select p;

                // Each entity is copied property by property into a fresh Vocipaga, so the cached
                // items are separate from the EF entities.
                foreach (var recordvocipaga in querydatiambiente)
                {
                    Vocipaga vocipaga = new Vocipaga();

                    GestioneDB.CopiaProprieta(recordvocipaga, vocipaga);
                    ListaVociPaga.Add(vocipaga);
                }

                //tabella voci paga
                var querydatiambienteaut = from p in context.vocipaga.Include("vocipagacalcoli") where p.TipoVoceAutomatica != null select p;

                // Same copy as above, for the automatic items.
                foreach (var recordvocipaga in querydatiambienteaut)
                {
                    Vocipaga vocipaga = new Vocipaga();
                    GestioneDB.CopiaProprieta(recordvocipaga, vocipaga);
                    ListaVociPagaAutomatiche.Add(vocipaga);
                }
            }
        }

        /// <summary>
        /// Reads the "CEDUTI" numbering for the given numerator. It differs from
        /// GetVidimazioneCedolino only in the final false argument passed to Varie.GetNumerazione.
        /// </summary>
        public int LeggiVidimazioneCedolino(int numeratore)
        {
            return Varie.GetNumerazione("CEDUTI", 0, 0, 0, numeratore, "", false);
        }

        /// <summary>
        /// Same call as LeggiVidimazioneCedolino, but passes true as the last argument.
        /// </summary>
        public int GetVidimazioneCedolino(int numeratore)
        {
            return Varie.GetNumerazione("CEDUTI", 0, 0, 0, numeratore, "", true);
        }

        /// <summary>
        /// Loads every selezionianagrafiche row unfiltered, as SelezioniAnagrafiche models. The
        /// grouping into roots and members is done by CaricaSelezioniAnagrafiche.
        /// </summary>
        ObservableCollection<SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return GestioneDB.CaricaDati<SelezioniAnagrafiche, selezionianagrafiche>();
        }

        /// <summary>
        /// Returns one Studio per studio row. The name and fiscal code come from the linked
        /// anagrafica, which is why the query includes that navigation.
        /// </summary>
        public ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Studio> studi = new ObservableCollection<Studio>();
            studi.Clear();
            using (var context = new LibreriaDBContext())
            {
                // Dati dello studio
                var query2 = from studio in context.studio.Include("anagrafica")
                             select studio;
                // The Include makes anastudio.anagrafica available inside this loop. A studio with
                // no linked anagrafica would fail at the RagionprineVane read.
                foreach (var anastudio in query2)
                {
                    Studio studio = new Studio();
                    GestioneDB.CopiaProprieta(anastudio, studio);
                    studio.RagionprineVane = anastudio.anagrafica.RagionprineVane;
                    studio.CodiceFiscale = anastudio.anagrafica.CodiceFiscale;
                    studio.TestoStampaNomeStudio = anastudio.TestoStampaNomeStudio;
                    studi.Add(studio);
                }
            }
            return studi;
        }

        /// <summary>
        /// Lists the firms whose Studio equals codicestudio. Rows with a null Studio are excluded
        /// by the first test. Name, fiscal code, VAT number and description come from the included
        /// anagrafica.
        /// </summary>
        public ObservableCollection<LibroUnico.Model.Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<LibroUnico.Model.Aziende> aziende = new ObservableCollection<LibroUnico.Model.Aziende>();

             using (var context = new LibreriaDBContext())
            {
                var queryaziende = from AzAna in context.aziende.Include("anagrafica")
                                   where AzAna.Studio != null && AzAna.Studio == codicestudio
                                   select AzAna;

                foreach (var Azienda in queryaziende)
                {
                    LibroUnico.Model.Aziende azi_model = new LibroUnico.Model.Aziende();
                    // The entity Id is cast to int, because the model's Id is an int.
                    azi_model.Id = (int)Azienda.Id;
                    azi_model.Codice = Azienda.Codice;
                    azi_model.RagionprineVane = Azienda.anagrafica.RagionprineVane;
                    azi_model.CodiceFiscale = Azienda.anagrafica.CodiceFiscale;
                    azi_model.PartitaIva = Azienda.anagrafica.PartitaIva;

                    // An empty internal description falls back to the company name, so
                    // DescrizioneInterna is never shown blank when RagionprineVane is set.
                    if (string.IsNullOrEmpty(Azienda.anagrafica.DescrizioneInterna))
                        azi_model.DescrizioneInterna = Azienda.anagrafica.RagionprineVane;
                    else
                        azi_model.DescrizioneInterna = Azienda.anagrafica.DescrizioneInterna;

                    // IdAnagrafica is kept so callers can reach the firm's registry row later.
                    // IdStudio is not filled in this list, unlike in CaricaAzienda.
                    azi_model.IdAnagrafica = Azienda.anagrafica.Id;

                    aziende.Add(azi_model);
                }
            }

            return aziende;
        }

        /// <summary>
        /// Returns the firm with the given Id, mapped like CaricaAziende plus IdStudio. If no row
        /// matches, it returns an empty Aziende rather than null. If several rows matched, the last
        /// one would win.
        /// </summary>
        public LibroUnico.Model.Aziende CaricaAzienda(int id)
        {
            LibroUnico.Model.Aziende table = new LibroUnico.Model.Aziende();

            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                var querydati = from sm in Context.aziende.Include("anagrafica")
                                where sm.Id == id
                                select sm;

                foreach (var aziende in querydati)
                {
                    LibroUnico.Model.Aziende tableori = new LibroUnico.Model.Aziende();

                    tableori.Id = (int)aziende.Id;
                    tableori.Codice = aziende.Codice;
                    tableori.RagionprineVane = aziende.anagrafica.RagionprineVane;
                    tableori.CodiceFiscale = aziende.anagrafica.CodiceFiscale;
                    tableori.PartitaIva = aziende.anagrafica.PartitaIva;

                    // Same fallback as in CaricaAziende: an empty internal description takes the
                    // company name.
                    if (string.IsNullOrEmpty(aziende.anagrafica.DescrizioneInterna))
                        tableori.DescrizioneInterna = aziende.anagrafica.RagionprineVane;
                    else
                        tableori.DescrizioneInterna = aziende.anagrafica.DescrizioneInterna;

                    tableori.IdAnagrafica = aziende.anagrafica.Id;
                    tableori.IdStudio = aziende.Studio;

                    // The result is replaced on each pass of the loop.
                    table = tableori;
                }
            }

            return table;
        }

        /// <summary>
        /// Returns the activities of one firm. The parameter is compared with IdAziende, so it is
        /// the firm's Id, not its Codice.
        /// </summary>
        public ObservableCollection<LibroUnico.Model.Aziendeattivita> CaricaAttivita(int codiceazienda)
        {
            ObservableCollection<LibroUnico.Model.Aziendeattivita> attivita = new ObservableCollection<LibroUnico.Model.Aziendeattivita>();

            using (var context = new LibreriaDBContext())
            {
                var queryaziende = from AzSede in context.aziendeattivita
                                   where AzSede.IdAziende == codiceazienda
                                   select AzSede;

                foreach (var sedeazienda in queryaziende)
                {
                    LibroUnico.Model.Aziendeattivita sede = new LibroUnico.Model.Aziendeattivita();
                    GestioneDB.CopiaProprieta(sedeazienda, sede);

                    attivita.Add(sede);
                }
            }

            return attivita;
        }

        /// <summary>
        /// Builds a two-level structure: root selections, each carrying the IdAnagrafica values of
        /// its member rows in SelezioniAnagraficheDettaglio. For example, rows {Id 5,
        /// IdSelezioniAnagrafiche 0} and {Id 9, IdSelezioniAnagrafiche 5, IdAnagrafica 42} give one
        /// root with Id 5 and details [42].
        /// </summary>
        public ObservableCollection<SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<SelezioniAnagrafiche> selezioniAnagraficheDB = GetSelezioniAnagrafiche();
            ObservableCollection<SelezioniAnagrafiche> Listaanagrafiche = new ObservableCollection<SelezioniAnagrafiche>();

            // Root selections have IdSelezioniAnagrafiche equal to 0; every other row is a member
            // pointing to bridator root by that id.
            foreach (SelezioniAnagrafiche selanaprinc in selezioniAnagraficheDB.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                // The detail list is created here, before members are added. That is why all roots
                // are gathered in a first pass.
                selanaprinc.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                Listaanagrafiche.Add(selanaprinc);
            }

            // A member row's IdAnagrafica must have a value: .Value on an empty nullable throws
            // InvalidOperationException.
            foreach (SelezioniAnagrafiche record in selezioniAnagraficheDB.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                // A member whose root is not among the loaded roots is skipped silently.
                SelezioniAnagrafiche selana = Listaanagrafiche.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                if (selana != null)
                    selana.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }

            return Listaanagrafiche;
        }

        /// <summary>
        /// Loads every payslip of the given type for one company activity. Each payslip id is added
        /// to the caller's dictionary with an empty Dipendenti, and CaricaDatiCedolini then fills
        /// that object with the employee data. Dictionary.Add throws if a key is already present.
        /// Entries the dictionary already held are loaded again along with the new ones.
        /// </summary>
        public ObservableCollection<Cedolini> CaricaCedolini(int idattivitaazienda, int idcedolinitipi, Dictionary<int, Dipendenti> dipendentecorrentecedolino)
        {
            ObservableCollection<Cedolini> CedoliniCaricati = new ObservableCollection<Cedolini>();

            List<cedolini> querydati;
            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {
                // ToList runs the query while the context is open, so the ids are available after
                // it is disposed.
                querydati = (from Tced in libreriaDBContext.cedolini
                             where
                                 Tced.IdCedoliniTipi == idcedolinitipi &&
                                 Tced.rapportilavorovarianti.IdAziendeAttivita == idattivitaazienda
                             select Tced).ToList();

                foreach (var cedolinirecord in querydati)
                {
                    dipendentecorrentecedolino.Add(cedolinirecord.Id, new Dipendenti());
                }
            }

            // The payslips come back in the order the dictionary is enumerated.
            CedoliniCaricati = CaricaDatiCedolini(dipendentecorrentecedolino);
            return CedoliniCaricati;
        }

        /// <summary>
        /// Loads the payslip of one contract variant for a payslip type. It registers the payslip
        /// id in the dictionary and returns the first payslip CaricaDatiCedolini builds. That is
        /// this variant's payslip when the dictionary starts empty.
        /// </summary>
        public Cedolini CaricaCedolinoDipendente(int idrapportilavorovarianti, int idcedolinitipi, Dictionary<int, Dipendenti> dipendentecorrentecedolino)
        {
            Cedolini cedolino = new Cedolini();

            cedolini querydati;

            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {
                querydati = (from Tced in libreriaDBContext.cedolini
                             where
                                 Tced.IdCedoliniTipi == idcedolinitipi &&
                                 Tced.rapportilavorovarianti.Id == idrapportilavorovarianti
                             select Tced).FirstOrDefault();

                // A matching payslip must exist; querydati is dereferenced here without a check.
                dipendentecorrentecedolino.Add(querydati.Id, new Dipendenti());
            }
            cedolino = CaricaDatiCedolini(dipendentecorrentecedolino).FirstOrDefault();

            return cedolino;
        }

        /// <summary>
        /// For each dictionary key, loads the payslip header, its rows, bodies, totals, numbering
        /// and related employee data in a single context. It fills the Dipendenti value stored
        /// under that key. First() throws if an id has no cedolini row.
        /// </summary>
        private ObservableCollection<Cedolini> CaricaDatiCedolini(Dictionary<int, Dipendenti> dipendentecorrentecedolino)
        {
            ObservableCollection<Cedolini> CedoliniCaricati = new ObservableCollection<Cedolini>();

            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {
                foreach (KeyValuePair<int, Dipendenti> itemdictionary in dipendentecorrentecedolino)
                {
                    //Estraggo sia la testata sia le righe

                    var queryprincipale = (from Tced in libreriaDBContext.cedolini
                                                        where Tced.Id == itemdictionary.Key
                                                        select new
                                                        {
                                                            // A single projection gathers the variant, contract,
                                                            // registry, level, cost centre, qualification and
                                                            // union name through navigation properties. This
                                                            // avoids separate queries for each related table.
                                                            variante = Tced.rapportilavorovarianti,
                                                            rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                                            anagrafica = Tced.rapportilavorovarianti.rapportilavoro.anagrafica,
                                                            cedolino = Tced,
                                                            piede = Tced.cedolinipiede,
                                                            corpo = Tced.cedolinicorpo,
                                                            enti = Tced.cedolinienti,
                                                            valoripaga = Tced.cedolinivaloripaga,
                                                            posizione = Tced.aziendeinailposizioni,
                                                            livello = Tced.rapportilavorovarianti.livelli,
                                                            centrocosto = Tced.rapportilavorovarianti.centricosto,
                                                            qualifica = Tced.rapportilavorovarianti.qualifiche,
                                                            NomeSindacato = Tced.rapportilavorovarianti.rapportilavoro.sindacatiprofili.sindacati.Descrizione,
                                                            cedolinianf = Tced.cedolinianf,
                                                        }).First();

                    //          ---------- RECUPERO IL RECORD DALLA QUERY PER L'HEADER ---------						
                    Cedolini cedolinimaster = new Cedolini();

                    // The header is copied first. The employee's hiring number and name are then
                    // added from the contract and registry, because the cedolini row does not
                    // carry them.
                    GestioneDB.CopiaProprieta(queryprincipale.cedolino, cedolinimaster);
                    cedolinimaster.ProgressivoAssunzione = queryprincipale.rapporto.ProgressivoAssunzione;
                    cedolinimaster.NomeDipendente = queryprincipale.anagrafica.RagionprineVane;

                    //CARICO LE VOCI SUL CEDOLINO


                    cedolinimaster.Vocicorpo = new ObservableCollection<Cedolinicorpo>();
                    cedolinimaster.Enti = new ObservableCollection<Cedolinienti>();
                    cedolinimaster.ValoriPaga = new ObservableCollection<Cedolinivaloripaga>();

                    // First pass over the body rows. A row with a non-zero IdVoce is kept only if
                    // it matches a manual pay item. A row with IdVoce 0 is a free-text line and is
                    // always kept.
                    foreach (var recordcedolinicorpo in queryprincipale.corpo)
                    {
                        Cedolinicorpo cedolinicorpo = new Cedolinicorpo();

                        GestioneDB.CopiaProprieta(recordcedolinicorpo, cedolinicorpo);

                        if (recordcedolinicorpo.IdVoce != 0)
                        {
                            cedolinicorpo.Voce =
                                ListaVociPaga.FirstOrDefault(z => z.Id == recordcedolinicorpo.IdVoce);

                            if (cedolinicorpo.Voce != null)
                                cedolinimaster.Vocicorpo.Add(cedolinicorpo);
                        }
                        else
                        {
                            // A free-text line has no pay item, so its own description is what
                            // gets shown.
                            cedolinicorpo.Descrizione = recordcedolinicorpo.Descrizione; //Descrizione input
                            cedolinimaster.Vocicorpo.Add(cedolinicorpo);
                        }
                    }

                    // Second pass over the same rows. It keeps those matching an automatic pay
                    // item, so automatic rows follow the manual and free-text rows in Vocicorpo. A
                    // row matching neither list is not added.
                    foreach (var recordcedolinicorpo in queryprincipale.corpo)
                    {
                        Cedolinicorpo cedolinicorpo = new Cedolinicorpo();
                        GestioneDB.CopiaProprieta(recordcedolinicorpo, cedolinicorpo);

                        if (recordcedolinicorpo.IdVoce != 0)
                            cedolinicorpo.Voce =
                                ListaVociPagaAutomatiche.FirstOrDefault(x => x.Id == recordcedolinicorpo.IdVoce);

                        if (cedolinicorpo.Voce != null)
                            cedolinimaster.Vocicorpo.Add(cedolinicorpo);
                    }

                    // Contribution-body rows are copied one to one, in query order.
                    foreach (var recordcedolinienti in queryprincipale.enti)
                    {
                        Cedolinienti cedolinienti = new Cedolinienti();

                        GestioneDB.CopiaProprieta(recordcedolinienti, cedolinienti);

                        cedolinimaster.Enti.Add(cedolinienti);
                    }
                    // Pay-value rows are copied the same way.
                    foreach (var recordcedolinivaloripaga in queryprincipale.valoripaga)
                    {
                        Cedolinivaloripaga cedolinivaloripaga = new Cedolinivaloripaga();
                        GestioneDB.CopiaProprieta(recordcedolinivaloripaga, cedolinivaloripaga);

                        cedolinimaster.ValoriPaga.Add(cedolinivaloripaga);
                    }
                    // Piede is never null. When there are footer rows, only the first one is
                    // copied; otherwise all its fields are left at their defaults.
                    cedolinimaster.Piede = new Cedolinipiede();
                    if (queryprincipale.piede != null && queryprincipale.piede.Count()!=0)
                        GestioneDB.CopiaProprieta(queryprincipale.piede.First(), cedolinimaster.Piede);

                    //adesso carico i dati delle numerazioni sul cedolino
                    cedolinimaster.CedoliniNumerazione = new ObservableCollection<Cedolininumerazioni>();
                    // The numbering is matched by payslip type and contract variant, not by
                    // payslip id. Every payslip of that variant and type therefore shares the same
                    // numbering rows.
                    foreach (var cedolininumerazioni in libreriaDBContext.cedolininumerazioni.Where(z=>z.IdCedoliniTipi==cedolinimaster.IdCedoliniTipi && z.IdRapportiLavoroVarianti==cedolinimaster.IdRapportoLavoroVarianti))
                    {
                        Cedolininumerazioni cednum = new Cedolininumerazioni();
                        GestioneDB.CopiaProprieta(cedolininumerazioni, cednum);

                        cedolinimaster.CedoliniNumerazione.Add(cednum);
                    }

                    //CARICO I RECORD SECONDARI DEL CEDOLINO	

                    Dipendenti dipendente = itemdictionary.Value;

                    // The INAIL position number is zero-padded to eight digits. For example, 1234
                    // becomes "00001234". No position, or no number, leaves PosizioneInail unset.
                    if (queryprincipale.posizione != null)
                    {
                        if (queryprincipale.posizione.Numero.HasValue)
                            dipendente.PosizioneInail = queryprincipale.posizione.Numero.Value.ToString("00000000");
                    }

                    // The Dipendenti object was created by the caller's loader and is filled in
                    // place. The caller sees these values through its dictionary.
                    dipendente.IdRapportolavoroVarianti = queryprincipale.variante.Id;
                    dipendente.IdRapportoLavoro = queryprincipale.rapporto.Id;


                    // A full copy of the registry row goes into a GestioneAnagrafica model,
                    // separate from the Libreria entity.
                    dipendente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    GestioneDB.CopiaProprieta(queryprincipale.anagrafica, dipendente.Anagrafica);
                    dipendente.Nome = queryprincipale.anagrafica.RagionprineVane;
                    dipendente.Matricola = queryprincipale.rapporto.ProgressivoAssunzione;

                    // The level is optional on a variant, so Livello stays unset when there is
                    // none.
                    if(queryprincipale.livello!=null)                    
                        dipendente.Livello = queryprincipale.livello.Codice;

                    dipendente.DataAssunzione = queryprincipale.rapporto.DataAssunzione;
                    dipendente.DataLicenziamento = queryprincipale.rapporto.DataLicenziamento;

                    // A missing cost centre leaves both the description and IdCentroCosto unset.
                    if (queryprincipale.centrocosto != null)
                        dipendente.DescrizioneCentroCosto = queryprincipale.centrocosto.Descrizione;
                    // Only the contract fields listed below are copied into the new
                    // Rapportilavoro, not the whole entity.
                    dipendente.RapportoLavoro = new Rapportilavoro();
                    dipendente.RapportoLavoro.DataLicenziamento = queryprincipale.rapporto.DataLicenziamento;
                    dipendente.RapportoLavoro.DataTerminePrevista = queryprincipale.rapporto.DataTerminePrevista;
                    dipendente.RapportoLavoro.TipoStagionali = queryprincipale.rapporto.TipoStagionali;
                    dipendente.RapportoLavoro.DataAnzianita = queryprincipale.rapporto.DataAnzianita;
                    dipendente.RapportoLavoro.TipoMaturazioneFerie =
                        queryprincipale.rapporto.TipoMaturazioneFerie;
                    dipendente.RapportoLavoro.TipoMaturazionePermessi =
                        queryprincipale.rapporto.TipoMaturazionePermessi;
                    // Likewise, only the listed variant fields are copied into the new
                    // Rapportilavorovarianti.
                    dipendente.Rapportolavorovarianti = new Rapportilavorovarianti();
                    dipendente.Rapportolavorovarianti.Mansioni = queryprincipale.variante.Mansioni;
                    dipendente.Rapportolavorovarianti.NumeroScattiMaturati =
                        queryprincipale.variante.NumeroScattiMaturati;
                    dipendente.Rapportolavorovarianti.DataProssimoScatto =
                        queryprincipale.variante.DataProssimoScatto;

                    if (queryprincipale.centrocosto != null)
                        dipendente.Rapportolavorovarianti.IdCentroCosto = queryprincipale.centrocosto.Id;

                    dipendente.Rapportolavorovarianti.TipologiaUnilav =
                        queryprincipale.variante.TipologiaUnilav;
                    dipendente.Rapportolavorovarianti.DataFine = queryprincipale.variante.DataFine;
                    dipendente.Rapportolavorovarianti.swSoloPresenza =
                        queryprincipale.variante.swSoloPresenza;
                    dipendente.Qualifica = new Qualifiche();
                    dipendente.Qualifica.Descrizione = queryprincipale.qualifica.Descrizione;
                    dipendente.Qualifica.QualificaAssicurativa =
                        queryprincipale.qualifica.QualificaAssicurativa;

                    // The union name is copied only when the contract has a union profile.
                    // Otherwise NomeSindacato stays unset.
                    if (queryprincipale.rapporto.IdProfiloSindacato.HasValue)
                        dipendente.RapportoLavoro.NomeSindacato = queryprincipale.NomeSindacato;

                    // If the payslip has any ANF row, swImportiAnf is set on both the employee and
                    // the payslip.
                    if (queryprincipale.cedolinianf.FirstOrDefault()!=null)
                    {
                        dipendente.swImportiAnf = true;
                        cedolinimaster.swImportiAnf = true;
                    }

                    CedoliniCaricati.Add(cedolinimaster);
                }
            }
            return CedoliniCaricati;
        }
       

        /// <summary>
        /// Inserts or updates the numbering rows by Id. A row whose Id is not found, including Id
        /// 0, is added as a new row.
        /// </summary>
        public void AggiornaCedolino(ObservableCollection<Cedolininumerazioni> cedolininumerazioni)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // A single context serves the whole batch. Each pass looks up the existing row by
                // the model's current Id.
                foreach(var cednum in cedolininumerazioni)
                {
                    Libreria.Model.cedolininumerazioni tablecedolininumerazioni =
                        context.cedolininumerazioni.FirstOrDefault(z => z.Id == cednum.Id);

                    if (tablecedolininumerazioni == null)
                    {
                        tablecedolininumerazioni = new Libreria.Model.cedolininumerazioni();
                        context.cedolininumerazioni.Add(tablecedolininumerazioni);
                    }
                    // salvo i dati base della testata
                    GestioneDB.CopiaProprieta(cednum, tablecedolininumerazioni);
                    // Saving inside the loop gives each new row bridator database Id before the next
                    // numbering is handled, and the generated Id is written back so a later save
                    // updates the row instead of inserting it again.
                    context.SaveChanges();

                    // per inserimenti... basta per aggiornare il caso sul modello
                    cednum.Id = tablecedolininumerazioni.Id;
                }
            }
        }
        /// <summary>
        /// Lock, UnLock and IsLocked share the same table name and area, so they refer to one
        /// ledger-wide lock.
        /// </summary>
        /// <summary>
        /// The employees of the activity in the month that starts at competenza: their variant
        /// open in that month, not dismissed before it, by hiring number.
        /// </summary>
        public ObservableCollection<LibroUnico.Model.Dipendenti> CaricaDipendenti(int idattivita, DateTime competenza)
        {
            // The last day of the month that starts at competenza. If competenza is the 1st of a
            // 30-day month, this gives the 30th. If competenza were the 15th, it would give the
            // 14th of the following month.
            DateTime finemese = competenza.AddMonths(1).AddDays(-1);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // A variant qualifies if it starts by the end of the month, has not ended before
                // competenza, and its contract was not terminated before competenza.
                var righe = ctx.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == idattivita && x.Decorrenza <= finemese && (x.DataFine == null || x.DataFine >= competenza)
                        && (x.rapportilavoro.DataLicenziamento == null || x.rapportilavoro.DataLicenziamento >= competenza))
                    .Select(x => new { x.Id, x.IdRapportoLavoro, x.Decorrenza, x.rapportilavoro.ProgressivoAssunzione, x.rapportilavoro.anagrafica.RagionprineVane })
                    .ToList();
                // Several variants of one contract can overlap the month. Grouping by contract and
                // keeping the latest Decorrenza leaves one row per employee. Those rows are then
                // ordered by hiring number.
                return new ObservableCollection<LibroUnico.Model.Dipendenti>(righe.GroupBy(g => g.IdRapportoLavoro).Select(g => g.OrderByDescending(o => o.Decorrenza).First())
                    .OrderBy(o => o.ProgressivoAssunzione)
                    .Select(r => new LibroUnico.Model.Dipendenti { IdRapportoLavoroVarianti = r.Id, Progressivo = r.ProgressivoAssunzione, Nominativo = r.RagionprineVane }));
            }
        }

        /// <summary>
        /// Takes the ledger-wide lock under table "librounico" and area LIBROUNICO.
        /// </summary>
        public void Lock()
        {
            Libreria.Lock.LockTable("librounico", (int)AreaLock.LIBROUNICO);
        }

        public void UnLock()
        {
            Libreria.Lock.UnLockTable("librounico", (int)AreaLock.LIBROUNICO);
        }

        /// <summary>
        /// Reports the lock state for the same table and area that Lock and UnLock use.
        /// </summary>
        public StatoLock IsLocked()
        {
            return Libreria.Lock.IsLocked("librounico", (int)AreaLock.LIBROUNICO);
        }

        /// <summary>
        /// Builds email data for one payslip file. The first 16 characters of name are matched
        /// against CodiceFiscale, so name must be at least 16 characters long or Substring throws.
        /// A matching anagrafica must exist. Selezionato is true only when the registry has an
        /// email address.
        /// </summary>
        internal DatiEmail GetDatoEmail(string name, string filename)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                anagrafica ana = context.anagrafica.FirstOrDefault(x => x.CodiceFiscale == name.Substring(0, 16));
                return new DatiEmail {
                    Dipendente = ana.RagionprineVane, 
                    IndirizzoEmail = ana.IndirizzoEmail, 
                    Selezionato = (!string.IsNullOrEmpty(ana.IndirizzoEmail)), 
                    File = filename,
                    Password = ana.DataNascita.Value.ToString("ddMMyyyy"),
                };
            }
        }

        /// <summary>
        /// Unlike GetDatoEmail, this compares the whole nomefile with CodiceFiscale, with no
        /// trimming to 16 characters.
        /// </summary>
        internal string GetNomeDipendente(string nomefile)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                anagrafica ana = context.anagrafica.FirstOrDefault(x => x.CodiceFiscale == nomefile);
                return ana.RagionprineVane;
            }
        }

        /// <summary>
        /// Returns the Codice of every firm in the studio. The List is built inside the using
        /// block, so the query runs before the context is disposed.
        /// </summary>
        internal List<short> getcodiciaziende(int idstudio)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                return new List<short>(context.aziende
                    .Where(aziende => aziende.Studio == idstudio)
                    .Select  (aziende => aziende.Codice));
            }
        }

        /// <summary>
        /// Returns the email address of the registry row with the given Id. A missing row is not
        /// handled here.
        /// </summary>
        internal string GetEmail(int id)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                return context.anagrafica.FirstOrDefault(x => x.Id == id).IndirizzoEmail;
            }
        }
    }

}
