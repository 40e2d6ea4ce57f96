/*
 * Holds the view-model state behind the article management screens: visibility and option flags,
 * parameters for the batch procedures (spreadsheet import, end of use, barcode creation, VAT code
 * change, price changes, history reload, barcode printing), lookup lists that feed selectors, and
 * two per-item filter predicates for collection views. Each property with a body stores the value
 * in its backing field and then calls OnPropertyChanged with the property's name, so bound
 * controls re-read it. Auto-properties raise nothing when they are replaced, but an
 * ObservableCollection still reports its own adds and removes. The predicates read the filter
 * properties each time they run, so changing a filter takes effect only when the view filters
 * again.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using Articoli.Model;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Zone = LibreriaMagazzino.Model.Zone;
using Produttori = LibreriaMagazzino.Model.Produttori;
using ListaArticoli = Articoli.Model.ListaArticoli;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        // ************* Proprietà normali -> Start
        public Visibility swVuotiVis
        {
            // Typed as Visibility rather than bool so a view element's Visibility can bind
            // straight to it without a converter.
            get { return swvuotivis; }
            set
            {
                // The setter does not compare with the old value, so assigning the same value
                // still sends a notification and bound controls re-read it.
                swvuotivis = value;
                OnPropertyChanged("swVuotiVis");
            }
        }

        public bool swClifor
        {
            // Stored and reported only; nothing in these members reads this flag.
            get { return swclifor; }
            set
            {
                swclifor = value;
                OnPropertyChanged("swClifor");
            }
        }

        public bool swUnitaMisure
        {
            // Plain option flag: it is stored, a notification is sent, and no other member here
            // depends on it.
            get { return swunitamisure; }
            set
            {
                swunitamisure = value;
                OnPropertyChanged("swUnitaMisure");
            }
        }

        public bool swTaglie
        {
            // swTaglie and swTaglia are separate backing fields, so setting one does not change or
            // notify the other.
            get { return swtaglie; }
            set
            {
                swtaglie = value;
                OnPropertyChanged("swTaglie");
            }
        }

        public bool swTaglia
        {
            get { return swtaglia; }
            set
            {
                swtaglia = value;
                OnPropertyChanged("swTaglia");
            }
        }


        public Visibility swHotel
        {
            // Visibility, like swVuotiVis, so it can drive a control's Visibility directly.
            get { return swhotel; }
            set
            {
                swhotel = value;
                OnPropertyChanged("swHotel");
            }
        }
        // ************* Proprietà normali -> End



        // ************* Articoli Accorpabili -> Start
        private bool ListaArticoliAccorpabiliViewFiltro(object item)
        {
            // A direct cast, so an item of another type throws InvalidCastException instead of
            // being filtered out. A null item passes the cast and is rejected by the check below.
            ListaArticoli c = (ListaArticoli)item;
            if (c == null)
                return false;
            // With a null or empty filter text, every non-null item passes.
            if (!string.IsNullOrEmpty(FiltroArticoliAccorpabili))
            {

                // Case-insensitive substring match, done by upper-casing both sides in the current
                // culture. For example, the filter "vit" becomes "VIT" and matches the description
                // "Viti M6". Descrizione is dereferenced without a null check, so items that reach
                // this point need a description.
                if (!c.Descrizione.ToUpper().Contains(FiltroArticoliAccorpabili.ToUpper()))
                    return false;
            }
            return true;
        }

        public string FiltroArticoliAccorpabili
        {
            get { return filtroarticoliaccorpabili; }
            // The field is set before the Filter is assigned, so the predicate already sees the
            // new text when the view applies it.
            set { filtroarticoliaccorpabili = value;
                // Assigning Filter, even the same delegate again, makes the WPF collection view
                // refresh and run the predicate on every item. This is how a new search text takes
                // effect without an explicit Refresh call.
                ListaArticoliAccorpabiliView.Filter = ListaArticoliAccorpabiliViewFiltro;
                OnPropertyChanged("FiltroArticoliAccorpabili");
            }
        }

        /// <summary>
        /// Not the source of ListaArticoliAccorpabiliView as far as this code shows, and replacing
        /// it notifies the binding but does not touch that view's Filter.
        /// </summary>
        public ObservableCollection<ArticoliAccorpabili> ListaArticoliAccorpabili
        {
            get { return listaarticoliaccorpabili; }
            set { listaarticoliaccorpabili = value;
                OnPropertyChanged("ListaArticoliAccorpabili");
            }
        }
        // ************* Articoli Accorpabili -> End
        


        // ************* Procedura Import Articoli -> Start
        public string ExportImport { get; set; }
        // Parametri
        public int ImportPrimaRiga
        {
            // No range check: zero or negative values are stored as given, and any limits must
            // come from whoever reads the value.
            get { return importprimariga; }
            set
            {
                importprimariga = value;
                OnPropertyChanged("ImportPrimaRiga");
            }
        }

        public string ImportColonnaCodice
        {
            // Column settings are kept as free text, with no check that the text names an existing
            // column.
            get { return importcolonnacodice; }
            set
            {
                importcolonnacodice = value;
                OnPropertyChanged("ImportColonnaCodice");
            }
        }

        public string ImportColonnaProduttore
        {
            get { return importcolonnaproduttore; }
            set
            {
                importcolonnaproduttore = value;
                OnPropertyChanged("ImportColonnaProduttore");
            }
        }

        public int? ImportIdProduttore
        {
            // Nullable, so null stands for no producer chosen, as opposed to a real id.
            get { return importidproduttore; }
            set
            {
                importidproduttore = value;
                OnPropertyChanged("ImportIdProduttore");
            }
        }

        public string ImportColonnaDescrizione
        {
            get { return importcolonnadescrizione; }
            set
            {
                // Like the other Import columns, null and empty strings are both accepted and
                // stored unchanged.
                importcolonnadescrizione = value;
                OnPropertyChanged("ImportColonnaDescrizione");
            }
        }

        public string ImportColonnaDescrizioneAnalitica
        {
            get { return importcolonnadescrizioneanalitica; }
            set
            {
                importcolonnadescrizioneanalitica = value;
                OnPropertyChanged("ImportColonnaDescrizioneAnalitica");
            }
        }

        public string ImportColonnaRegistratoreCassa
        {
            get { return importcolonnaregistratorecassa; }
            set
            {
                importcolonnaregistratorecassa = value;
                OnPropertyChanged("ImportColonnaRegistratoreCassa");
            }
        }

        public string ImportColonnaNote
        {
            get { return importcolonnanote; }
            set
            {
                importcolonnanote = value;
                OnPropertyChanged("ImportColonnaNote");
            }
        }

        public string ImportColonnaUM
        {
            get { return importcolonnaum; }
            set
            {
                importcolonnaum = value;
                OnPropertyChanged("ImportColonnaUM");
            }
        }

        public int? ImportIdUnitaMisura
        {
            // Nullable id that sits alongside the text column setting ImportColonnaUM; both can
            // hold values at the same time.
            get { return importidunitamisura; }
            set
            {
                importidunitamisura = value;
                OnPropertyChanged("ImportIdUnitaMisura");
            }
        }


        public string ImportColonnaCodiva
        {
            get { return importcolonnacodiva; }
            set
            {
                importcolonnacodiva = value;
                OnPropertyChanged("ImportColonnaCodiva");
            }
        }

        public string ImportCodiceIva
        {
            // A fixed code held beside the column setting ImportColonnaCodiva; neither is checked
            // against ListaCodiciIva here.
            get { return importcodiceiva; }
            set
            {
                importcodiceiva = value;
                OnPropertyChanged("ImportCodiceIva");
            }
        }

        public string ImportColonnaBarcode
        {
            get { return importcolonnabarcode; }
            set
            {
                importcolonnabarcode = value;
                OnPropertyChanged("ImportColonnaBarcode");
            }
        }

        public string ImportColonnaGrumer
        {
            get { return importcolonnagrumer; }
            set
            {
                importcolonnagrumer = value;
                OnPropertyChanged("ImportColonnaGrumer");
            }
        }
        
        public string ImportColonnaPezziConf
        {
            get { return importcolonnapezziconf; }
            set
            {
                importcolonnapezziconf = value;
                OnPropertyChanged("ImportColonnaPezziConf");
            }
        }

        public string ImportColonnaPrezzoAcquisto
        {
            get { return importcolonnaprezzoacquisto; }
            set
            {
                importcolonnaprezzoacquisto = value;
                OnPropertyChanged("ImportColonnaPrezzoAcquisto");
            }
        }

        public string ImportColonnaPrezzoVendita
        {
            get { return importcolonnaprezzovendita; }
            set
            {
                importcolonnaprezzovendita = value;
                OnPropertyChanged("ImportColonnaPrezzoVendita");
            }
        }

        public bool ImportswIvati
        {
            // ImportswIvati and ImportswCalcoloIvati are independent booleans, and both can be
            // true at once.
            get { return importswivati; }
            set
            {
                importswivati = value;
                OnPropertyChanged("ImportswIvati");
            }
        }

        public bool ImportswCalcoloIvati
        {
            get { return importswcalcoloivati; }
            set
            {
                importswcalcoloivati = value;
                OnPropertyChanged("ImportswCalcoloIvati");
            }
        }


        public string ImportColonnaEsclusione1
        {
            // Exclusion settings come in pairs, a column (ImportColonnaEsclusione1/2) and a value
            // (ImportEsclusione1/2), each stored separately.
            get { return importcolonnaesclusione1; }
            set
            {
                importcolonnaesclusione1 = value;
                OnPropertyChanged("ImportColonnaEsclusione1");
            }
        }

        public string ImportEsclusione1
        {
            get { return importesclusione1; }
            set
            {
                importesclusione1 = value;
                OnPropertyChanged("ImportEsclusione1");
            }
        }

        public string ImportColonnaEsclusione2
        {
            get { return importcolonnaesclusione2; }
            set
            {
                importcolonnaesclusione2 = value;
                OnPropertyChanged("ImportColonnaEsclusione2");
            }
        }

        public string ImportEsclusione2
        {
            get { return importesclusione2; }
            set
            {
                importesclusione2 = value;
                OnPropertyChanged("ImportEsclusione2");
            }
        }

        public string ImportPercorsoFile
        {
            // Path and sheet name are stored as entered, with no existence or format check.
            get { return importpercorsofile; }
            set
            {
                importpercorsofile = value;
                OnPropertyChanged("ImportPercorsoFile");
            }
        }

        public string ImportNomeFoglio
        {
            get { return importnomefoglio; }
            set
            {
                importnomefoglio = value;
                OnPropertyChanged("ImportNomeFoglio");
            }
        }
        // ************* Procedura Import Articoli -> End
        

        // ************* Procedura Fine Utilizzo -> Start
        public int EsercizioFineUtilizzo
        {
            // Plain int, so an unset year reads as 0 rather than null.
            get { return eserciziofineutilizzo; }
            set
            {
                eserciziofineutilizzo = value;
                OnPropertyChanged("EsercizioFineUtilizzo");
            }
        }

        public int AnnoUltimoFineUtilizzo
        {
            get { return annoultimofineutilizzo; }
            set
            {
                annoultimofineutilizzo = value;
                OnPropertyChanged("AnnoUltimoFineUtilizzo");
            }
        }

        public DateTime DataFineUtilizzo
        {
            // Non-nullable DateTime, so before the first assignment it holds DateTime.MinValue
            // rather than an empty value.
            get { return datafineutilizzo; }
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }

        public int IdDepositoFineUtilizzo
        {
            // Non-nullable, so an unset deposit reads as 0, whereas IdDepositoRicarica below uses
            // null for the same case.
            get { return iddepositofineutilizzo; }
            set
            {
                iddepositofineutilizzo = value;
                OnPropertyChanged("IdDepositoFineUtilizzo");
            }
        }

        public ObservableCollection<Tabelle> ListaModuliCollegati
        {
            get { return listamodulicollegati; }
            set
            {
                // Replacing the list notifies the binding, unlike the auto-property lists further
                // down.
                listamodulicollegati = value;
                OnPropertyChanged("ListaModuliCollegati");
            }
        }
        // ************* Procedura Fine Utilizzo -> End

        // *********** Modifica UTF Globale -> Start
        public int? UtfArticoliAccise
        {
            // Nullable, so null means no excise code selected.
            get { return utfArticoliAccise; }
            set
            {
                utfArticoliAccise = value;
                OnPropertyChanged("UtfArticoliAccise");
            }
        }
        // *********** Modifica UTF Globale -> End

        // *********** Procedura Creazione BarCode -> Start
        public string CreaTipoBarCode
        {
            get { return creaTipoBarCode; }
            set { creaTipoBarCode = value;
                OnPropertyChanged("CreaBarcode");
            }
        }

        public int CreaPrefisso
        {
            // Kept as int, so any leading zeros typed for a prefix are not kept in the stored
            // value.
            get { return creaPrefisso; }
            set { creaPrefisso = value;
                OnPropertyChanged("CreaPrefisso");
            }
        }

        public int CreaNumeratore
        {
            // Stored only; nothing here increments or persists this counter.
            get { return creaNumeratore; }
            set { creaNumeratore = value;
                OnPropertyChanged("CreaNumeratore");
            }
        }
        // *********** Procedura Creazione BarCode -> End

        // *********** Procedura Verifica UM -> Start
        public bool swUMBase
        {
            // Single flag of the unit-of-measure check, stored and reported.
            get { return swumbase; }
            set { swumbase = value;
                OnPropertyChanged("swUMBase");
            }
        }
        // *********** Procedura Verifica UM -> End

        // *********** Procedura Cambio Codice IVA -> Start
        public string VecchioCodiceIva
        {
            // Old and new codes are separate strings with no check that they differ or exist in
            // ListaCodiciIva.
            get { return vecchioCodiceIva; }
            set { vecchioCodiceIva = value;
                OnPropertyChanged("VecchioCodiceIva");
            }
        }

        public string NuovoCodiceIva
        {
            get { return nuovoCodiceIva; }
            set { nuovoCodiceIva = value;
                OnPropertyChanged("NuovoCodiceIva");
            }
        }
        // *********** Procedura Cambio Codice IVA -> End

        // ******** Procedura Individua Mancanza -> Start
        public bool swMancanzaBarcode
        {
            // The five swMancanza flags are independent, so any combination can be on at once.
            get { return swmancanzabarcode; }
            set { swmancanzabarcode = value;
                OnPropertyChanged("swMancanzaBarcode");
            }
        }

        public bool swMancanzaPrezzoVendita
        {
            get { return swmancanzaprezzovendita; }
            set { swmancanzaprezzovendita = value;
                OnPropertyChanged("swMancanzaPrezzoVendita");
            }
        }

        public bool swMancanzaPrezzoAcquisto
        {
            get { return swmancanzaprezzoacquisto; }
            set { swmancanzaprezzoacquisto = value;
                OnPropertyChanged("swMancanzaPrezzoAcquisto");
            }
        }

        public bool swMancanzaGruppoMerceologico
        {
            get { return swmancanzagruppomerceologico; }
            set { swmancanzagruppomerceologico = value;
                OnPropertyChanged("swMancanzaGruppoMerceologico");
            }
        }

        public bool swMancanzaLotti
        {
            get { return swmancanzalotti; }
            set { swmancanzalotti = value;
                OnPropertyChanged("swMancanzaLotti");
            }
        }
        // ******** Procedura Individua Mancanza -> End

        // ******** Procedura Modifica Prezzi -> Start
        public ObservableCollection<ArticoliStampa> ListaArticoliModificaPrezzo
        {
            // Notifies when the whole collection is replaced; adds and removes are reported by the
            // ObservableCollection itself.
            get { return listaarticolimodificaprezzo; }
            set { listaarticolimodificaprezzo = value;
                OnPropertyChanged("ListaArticoliModificaPrezzo");
            }
        }

        public ArticoliStampa ArticoloModificaPrezzo
        {
            // Holds one ArticoliStampa instance; nothing here requires it to belong to
            // ListaArticoliModificaPrezzo.
            get { return articolomodificaprezzo; }
            set { articolomodificaprezzo = value;
                OnPropertyChanged("ArticoloModificaPrezzo");
            }
        }

        public decimal PrezziPercentuale
        {
            // Decimal, so a percentage such as 2.5 is held exactly, with no binary rounding error.
            get { return prezzipercentuale; }
            set { prezzipercentuale = value;
                OnPropertyChanged("PrezziPercentuale");
            }
        }

        public int PrezziArrotondamento
        {
            // Int with no range check; its meaning as a rounding step is not enforced here.
            get { return prezziarrotondamento; }
            set { prezziarrotondamento = value;
                OnPropertyChanged("PrezziArrotondamento");
            }
        }

        public string PrezziTipoIncremento
        {
            // A string value, separate from the ListaTipoIncremento list below; nothing here
            // checks that it matches an entry.
            get { return prezzitipoincremento; }
            set { prezzitipoincremento = value;
                OnPropertyChanged("PrezziTipoIncremento");
            }
        }

        /// <summary>
        /// Auto-property, so replacing the list after binding is not reported; only changes to its
        /// contents are.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoIncremento { get; set; }

        public int? IdArticoloModificaPrezzi
        {
            // Nullable, so null means no single article selected.
            get { return idarticolomodificaprezzi; }
            set
            {
                idarticolomodificaprezzi = value;
                OnPropertyChanged("IdArticoloModificaPrezzi");
            }
        }

        // ******** Procedura Modifica Prezzi -> End


        // ******** Procedura Ricarica Storico -> Start
        public int? IdDepositoRicarica
        {
            // Nullable deposit id, where null means none selected.
            get { return iddepositoricarica; }
            set
            {
                iddepositoricarica = value;
                OnPropertyChanged("IdDepositoRicarica");
            }
        }

        public int EsercizioRicarica
        {
            // Non-nullable year, with 0 as its default.
            get { return esercizioricarica; }
            set
            {
                esercizioricarica = value;
                OnPropertyChanged("EsercizioRicarica");
            }
        }
        // ******** Procedura Ricarica Storico -> End
        
        // *********** Procedura Stampa Barcode -> Start
        public ObservableCollection<Tabelle> ListaBarcode { get; set; }

        public ObservableCollection<ArticoliStampaBarCode> ListaArticoliStampaBarCode
        {
            // The only notifying list in the barcode print group; ListaBarcode, ListaOrdineStampa
            // and the others are auto-properties.
            get { return listaarticolistampabarcode; }
            set { listaarticolistampabarcode = value;
                OnPropertyChanged("ListaArticoliStampaBarCode");
            }
        }

        public ObservableCollection<Tabelle> ListaOrdineStampa { get; set; }
        public ObservableCollection<Tabelle> ListaStampaTipoArticoli { get; set; }

        public string Ordinamento
        {
            // Free text; nothing here ties it to an entry of ListaOrdineStampa.
            get { return ordinamento; }
            set { ordinamento = value;
                OnPropertyChanged("Ordinamento");
            }
        }

        public string StampaTipoArticolo
        {
            // Free text; nothing here ties it to an entry of ListaStampaTipoArticoli.
            get { return stampatipoarticolo; }
            set { stampatipoarticolo = value;
                OnPropertyChanged("StampaTipoArticolo");
            }
        }

        public bool swDescrizioneAggiuntiva
        {
            // The print flags are independent booleans with no mutual exclusion.
            get { return swdescrizioneaggiuntiva; }
            set { swdescrizioneaggiuntiva = value;
                OnPropertyChanged("swDescrizioneAggiuntiva");
            }
        }

        public bool swStampaBarcode
        {
            get { return swstampabarcode; }
            set { swstampabarcode = value;
                OnPropertyChanged("swStampaBarcode");
            }
        }

        public bool swStampaDistintaBase
        {
            get { return swstampadistintabase; }
            set { swstampadistintabase = value;
                OnPropertyChanged("swStampaDistintaBase");
            }
        }
        
        /// <summary>
        /// Both lists are auto-properties and are meant to be filled in place; assigning a new
        /// instance after binding is not reported.
        /// </summary>
        public ObservableCollection<ModuliStampa> ListaEtichetteBarcode { get; set; }
        public ObservableCollection<string> ListaStampanti { get; set; }
        // *********** Procedura Stampa Barcode -> End


        public FiltriArticoli FiltriArticoli
        {
            // Replacing the whole FiltriArticoli object notifies. Changes to its members notify
            // only if FiltriArticoli raises its own events.
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }

        public ObservableCollection<Tabelle> LObsoletoFiltro { get; set; }

        public ObservableCollection<Tabelle> ListaFiltroTipoServizio { get; set; }

        public ObservableCollection<Tabelle> ListaFiltroTipoArticolo { get; set; }

        public ObservableCollection<Tabelle> ListaConaiTipo { get; set; }
        public ObservableCollection<Tabelle> ListaConaiMateriale { get; set; }
        public ObservableCollection<Tabelle> ListaConaiTipoMateriale { get; set; }

        public ObservableCollection<Produttori> ListaProduttori { get; set; }
        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }
        /// <summary>
        /// Private setter: only ArticoliVVM can replace the collection, while bound controls can
        /// still read and change its contents.
        /// </summary>
        public ObservableCollection<Unitamisure> ListaUnitaMisure { get; private set; }


        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        public ObservableCollection<CategoriaSconto> ListaCategoriaSconto { get; private set; }

        public ObservableCollection<CategoriaProvvigioni> ListaCategoriaProvvigioni { get; set; }
        public ObservableCollection<Zone> ListaZone { get; private set; }
        /// <summary>
        /// A plain List rather than an ObservableCollection, so adding or removing provinces raises
        /// no collection-change notification.
        /// </summary>
        public List<Province> ListaProvince { get; private set; }
        public ObservableCollection<Nomenclaturaintra> ListaNomenclatura { get; set; }
        public ObservableCollection<Cpa2008> ListaCpa2008 { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        public ObservableCollection<Tabelle> ListaColori { get; set; }

        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }

        public ObservableCollection<Tabelle> ListaTipoArticolo { get; set; }

        public ObservableCollection<Tabelle> ListaCodiciIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCaricoScarico { get; set; }

        public ObservableCollection<Tabelleaccise> ListaUtfArticoli { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfArticoliAccise { get; set; }

        public ObservableCollection<Tabelleaccise> ListaUtfArticoliCodici
        {
            get { return listaUtfArticoliCodici; }
            set
            {
                // Unlike the sibling UTF lists, this one has a notifying setter, so a new set of
                // codes can be swapped in at run time and bound selectors follow.
                listaUtfArticoliCodici = value;
                OnPropertyChanged("ListaUtfArticoliCodici");
            }
        }

        /// <summary>
        /// Private setters: only this class can replace these UTF lists.
        /// </summary>
        public ObservableCollection<Tabelleaccise> ListaUtfStoccaggio { get; private set; }
        public ObservableCollection<Tabelleaccise> ListaUtfContrassegni { get; private set; }
        public ObservableCollection<Tabelleaccise> ListaUtfTaglioContrassegni { get; private set; }



        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }



        /// <summary>
        /// Seven separate Tagliecoloritb lists, each an auto-property to be filled before binding
        /// or changed in place.
        /// </summary>
        public ObservableCollection<Tagliecoloritb> ListatcColori { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcTessuti { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcSettori { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcMotivi { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcCollezioni { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcStagioni { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcTaglie { get; set; }




        public ObservableCollection<Tabelle> ListaTipoIncrementoHotel { get; set; }

        /// <summary>
        /// Both lists hold Tabellesian entries, set by any code with access.
        /// </summary>
        public ObservableCollection<Tabellesian> ListaMacroArea { get; set; }
        public ObservableCollection<Tabellesian> ListaOrigineSpecifica { get; set; }


        public ObservableCollection<Articoliricambiconsumabili> ListaArticoliRicambi
        {
            // Replacing the list notifies. ArticoloRicambio below is stored on its own and is not
            // checked to belong to this list.
            get { return listaarticoliricambi; }
            set { listaarticoliricambi = value;
                OnPropertyChanged("ListaArticoliRicambi");
            }
        }


        public Articoliricambiconsumabili ArticoloRicambio
        {
            get { return articoloricambio; }
            set { articoloricambio = value;
                OnPropertyChanged("ArticoloRicambio");
            }
        }

        public ControlloRicercaArticoli CraVendibile
        {
            // CraVendibile and CraNonVendibile are separate ControlloRicercaArticoli instances
            // with their own backing fields.
            get { return cravendibile; }
            set
            {
                cravendibile = value;
                OnPropertyChanged("CraVendibile");
            }
        }

        public ControlloRicercaArticoli CraNonVendibile
        {
            get { return cranonvendibile; }
            set
            {
                cranonvendibile = value;
                OnPropertyChanged("CraNonVendibile");
            }
        }



        /// <summary>
        /// Per-item predicate for an article collection view. It applies the active filters in
        /// sequence (text, producer, merchandise group, article type, service type, obsolescence,
        /// unsold-material flag), and the first one that fails returns false. An unset filter is
        /// skipped, so with nothing set every non-null item passes. Because filters are read each
        /// time it runs, the view must filter again after any of them changes.
        /// </summary>
        internal bool ListaArticoliViewFiltro(object item)
        {
            // A direct cast, so an item of another type throws; a null item is rejected next.
            ListaArticoli c = (ListaArticoli)item;
            if (c == null)
                return false;

            // The text filter applies only when FiltroArticolo has text. TipoRicercaAnagrafica
            // must then be non-null, because its Codice is read.
            if (!string.IsNullOrEmpty(FiltroArticolo))
            {
                // "C" searches Codice and "D" searches Descrizione, both as case-insensitive
                // substrings. Any other Codice applies no text filter at all.
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        if (!c.Codice.ToUpper().Contains(FiltroArticolo.ToUpper()))
                            return false;
                        break;
                    case "D":
                        if (!c.Descrizione.ToUpper().Contains(FiltroArticolo.ToUpper()))
                            return false;
                        break;
                }
            }

            // With a producer selected, an item without a producer is excluded. For example,
            // FiltroProduttore.Id = 5 keeps an item with IdProduttore 5 and drops items with 7 or
            // null.
            if (FiltroProduttore != null && (!c.IdProduttore.HasValue || c.IdProduttore != FiltroProduttore.Id))
                return false;

            // FiltroGruppi is compared directly with the item's group id, so it holds the id value
            // itself, not an object. An item with no group fails whenever a group is set.
            if (FiltroGruppi != null && (!c.IdGruppoMerce.HasValue || c.IdGruppoMerce != FiltroGruppi))
                return false;

            // Exact equality on the article type: no partial or case-insensitive match.
            if (FiltroTipoArticolo != null && c.TipoArticolo != FiltroTipoArticolo)
                return false;

            // Three modes. "S" keeps items with a service type other than "M", "A" keeps items
            // with no service type, and "M" keeps only "M". For example, an item with "X" passes
            // "S" and fails "A" and "M", while an item with null passes only "A". Any other filter
            // value excludes nothing.
            if (FiltroTipoServizio != null)
            {
                if (FiltroTipoServizio == "S" && (c.htlTipoServizio == null || c.htlTipoServizio == "M"))
                    return false;
                if (FiltroTipoServizio == "A" && c.htlTipoServizio != null)
                    return false;
                if (FiltroTipoServizio == "M" && c.htlTipoServizio != "M")
                    return false;
            }

            // "S" keeps only articles with an end-of-use date that IsNullOrZero does not treat as
            // empty and that is today or earlier. An article ending tomorrow or with no date is
            // dropped.
            if (ObsoletoArticoloFiltro == "S" && (Libreria.FunzioniNumeriche.IsNullOrZero(c.DataFineUtilizzo) || !(c.DataFineUtilizzo <= DateTime.Today)))
                return false;
            // "N" is the complement: it keeps articles with no end-of-use date or a date after
            // today. An article that ended yesterday is dropped. Any other filter value, including
            // null, skips both checks.
            if (ObsoletoArticoloFiltro == "N" && (!Libreria.FunzioniNumeriche.IsNullOrZero(c.DataFineUtilizzo) && !(c.DataFineUtilizzo > DateTime.Today)))
                return false;

            // Only when the view-model flag is on does this apply, and then only items whose
            // nullable flag is true pass; null and false are both excluded.
            if (swMaterialeInvenduto && (!c.swMaterialeInvenduto.HasValue || c.swMaterialeInvenduto == false))
                return false;

            // Reached only when no active filter rejected the item.
            return true;
        }
        // *********** Proprietà Modifica Listini -> Start

        public ObservableCollection<Listini> ElencoListini
        {
            // Replacing the list notifies; the selected Listino below is held separately and is
            // not checked against it.
            get { return elencolistini; }
            set { elencolistini = value;
                OnPropertyChanged("ElencoListini");
            }
        }

        public Listini Listino
        {
            get { return listino; }
            // Stores the object as given, and null is accepted.
            set { listino = value;
                OnPropertyChanged("Listino");
            }
        }


        /// <summary>
        /// Auto-property, so a replacement after binding is not reported to the view.
        /// </summary>
        public ObservableCollection<ListiniCliente> ListiniClienti { get; set; }

        // *********** Proprietà Modifica Listini -> End
    }
}
