/*
 * Reads and saves the module settings records and fills the lookup lists that the settings screens
 * show. The warehouse, accounting and hotel settings always use the row with Id 1: the read
 * methods for warehouse and accounting insert that row when it is missing, and the update methods
 * find or create it, copy the caller's model onto it and save. Payroll, attendance and restaurant
 * settings are loaded as the first row of their table and saved under the caller's Id instead.
 * Each method opens and disposes its own LibreriaDBContext. The only state shared across calls is
 * ListaColori, which is built once in the constructor and used to turn hotel colour names into
 * list entries and back.
 */
using DatiModulo.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneErrori;
using Libreria.GestioneTabelle;
using Libreria.GestioneVariabili;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using Dgcontabilita = DatiModulo.Model.Dgcontabilita;
using Dgristo = DatiModulo.Model.Dgristo;
using Documentimagazzino = DatiModulo.Model.Documentimagazzino;
using Reparti = DatiModulo.Model.Reparti;
using modelLibreria = Libreria.Model;
using LibreriaHotel;
using LibreriaContabilita;

namespace DatiModulo.DataAccess
{
    public class DatiModuloProvider
    {
        /// <summary>
        /// Colour choices for the hotel settings, one Tabelle per colour name with only Descrizione
        /// set. The hotel read and save methods both match against it by Descrizione.
        /// </summary>
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        public DatiModuloProvider()
        {
            CaricaDati();
        }

        /// <summary>
        /// Uses reflection over the public static properties of System.Windows.Media.Brushes, so
        /// each entry's Descrizione is a predefined WPF brush name such as "Red".
        /// </summary>
        private void CaricaDati()
        {
            foreach (var item in typeof(System.Windows.Media.Brushes).GetProperties())
                ListaColori.Add(new Tabelle { Descrizione = item.Name });
        }

        #region MAGAZZINO
        /// <summary>
        /// Returns the warehouse settings from the row with Id 1 as a Dgmagazzino. When that row
        /// does not exist, it inserts an empty row with Id 1 and returns a new, unfilled
        /// Dgmagazzino instead of copying from the row.
        /// </summary>
        public Dgmagazzino GetDatiModuloMagazzino()
        {
            Dgmagazzino TDgMagazzino = new();
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.dgmagazzino DatiModuloMagazzino = context.dgmagazzino.FirstOrDefault(x => x.Id == 1);
                if (DatiModuloMagazzino == null)
                {
                    DatiModuloMagazzino = new();
                    DatiModuloMagazzino.Id = 1;
                    context.dgmagazzino.Add(DatiModuloMagazzino);
                    // The save result is not checked, so a failed insert still returns the default
                    // object.
                    var res = GestioneDB.Salvadati(context);
                }
                else
                    GestioneDB.CopiaProprieta(DatiModuloMagazzino, TDgMagazzino);
                // The counter switch is nullable in storage. It is forced to false here, so
                // callers always get true or false, including on the first run when nothing was
                // copied.
                if (TDgMagazzino.swAttivazioneContatoreArticoli == null) TDgMagazzino.swAttivazioneContatoreArticoli = false;
                return TDgMagazzino;
            }
        }

        /// <summary>
        /// Writes the warehouse settings to the row with Id 1 and returns the result of
        /// GestioneDB.Salvadati. An existing row is tracked by this context, so copying onto it is
        /// enough for the save to update it. A missing row is created with Id 1 and added only
        /// after the copy.
        /// </summary>
        public bool AggiornaDGMagazzino(Dgmagazzino itemdarec)
        {
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.dgmagazzino DatiModuloMagazzino = null;
                var NuovoRecord = false;
                DatiModuloMagazzino = context.dgmagazzino.FirstOrDefault(z => z.Id == 1);
                if (DatiModuloMagazzino == null)
                {
                    DatiModuloMagazzino = new();
                    DatiModuloMagazzino.Id = 1;
                    NuovoRecord = true;
                }
                GestioneDB.CopiaProprieta(itemdarec, DatiModuloMagazzino);
                if (NuovoRecord)
                    context.dgmagazzino.Add(DatiModuloMagazzino);
                var ret = GestioneDB.Salvadati(context);
                return ret;
            }

        }

        /// <summary>
        /// Builds a list of VAT codes holding only Codice and Descrizione of every codiciiva row,
        /// in the order the database returns them.
        /// </summary>
        internal ObservableCollection<Codiciiva> GetCodiciIva()
        {
            ObservableCollection<Codiciiva> TCodiciIva = new();
            TCodiciIva.Clear();
            using (var context = new LibreriaDBContext())
            {
                foreach (var _codiciiva in context.codiciiva)
                {
                    Codiciiva Tcodiciiva = new();
                    Tcodiciiva.Codice = _codiciiva.Codice;
                    Tcodiciiva.Descrizione = _codiciiva.Descrizione;
                    TCodiciIva.Add(Tcodiciiva);
                }
            }
            return TCodiciIva;
        }

        /// <summary>
        /// Loads the warehouse documents with TipoRichiesta "C" whose TipoDocumento is one of DDT,
        /// CO, FT or NC. Only Id, Codice, Descrizione and the two type fields are copied. A new
        /// Documentimagazzino is made on each pass, so every list entry is a separate object.
        /// </summary>
        internal ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<Documentimagazzino> TDocumentiMagazzino = new();
            TDocumentiMagazzino.Clear();
            Documentimagazzino TDocMag = new();
            using (var context = new LibreriaDBContext())
                foreach (var _documentimagazzino in context.documentimagazzino.Where(x => x.TipoRichiesta == "C" && (x.TipoDocumento == "DDT" || x.TipoDocumento == "CO" || x.TipoDocumento == "FT" || x.TipoDocumento == "NC")))
                {
                    TDocMag = new();
                    TDocMag.Id = _documentimagazzino.Id;
                    TDocMag.Codice = _documentimagazzino.Codice;
                    TDocMag.Descrizione = _documentimagazzino.Descrizione;
                    TDocMag.TipoRichiesta = _documentimagazzino.TipoRichiesta;
                    TDocMag.TipoDocumento = _documentimagazzino.TipoDocumento;
                    TDocumentiMagazzino.Add(TDocMag);
                }
            // The sort by Descrizione runs in memory on the loaded list, not in the query, and a
            // new collection is returned.
            ObservableCollection<Documentimagazzino> oc = new ObservableCollection<Documentimagazzino>(TDocumentiMagazzino.OrderBy(o => o.Descrizione));
            return oc;
        }
        #endregion

        /// <summary>
        /// Loads every presenzecodici row through the generic GestioneDB.CaricaDati, which maps the
        /// library entity to the module's Presenzecodici model.
        /// </summary>
        private ObservableCollection<Presenzecodici> CaricaPresenzecodici()
        {
            return GestioneDB.CaricaDati<Presenzecodici, modelLibreria.presenzecodici>(new LibreriaDBContext());
        }

        private ObservableCollection<Elementiretributivi> CaricaElementiRetributivi()
        {
            return GestioneDB.CaricaDati<Elementiretributivi, modelLibreria.elementiretributivi>(new LibreriaDBContext());
        }

        /// <summary>
        /// The payroll settings are read as the first row that CaricaDati returns. An empty table
        /// gives null.
        /// </summary>
        private Dgpaghe CaricaDgPaghe()//singleton      
        {

            return GestioneDB.CaricaDati<Dgpaghe, modelLibreria.dgpaghe>(new LibreriaDBContext()).FirstOrDefault();

        }

        /// <summary>
        /// The public Get methods only forward to the private loaders, so each call reads from the
        /// database again.
        /// </summary>
        public Dgpaghe GetDgPaghe()
        {
            return (CaricaDgPaghe());
        }
        public ObservableCollection<Presenzecodici> GetCaricaPresenzecodici()
        {
            return (CaricaPresenzecodici());
        }
        public ObservableCollection<Elementiretributivi> GetCaricaElementiRetributivi()
        {
            return (CaricaElementiRetributivi());
        }

        public void AggiornaDGPaghe(DatiModulo.Model.Dgpaghe TDgpaghe)
        {
            using (var context = new LibreriaDBContext())
            {
                // Payroll settings are found by the caller's Id. When no row matches, a new row is
                // added and the database assigns bridator key.
                modelLibreria.dgpaghe Tdgpaghe = context.dgpaghe.FirstOrDefault(z => z.Id == TDgpaghe.Id);
                if (Tdgpaghe == null)
                {
                    Tdgpaghe = new();
                    context.dgpaghe.Add(Tdgpaghe);
                }
                GestioneDB.CopiaProprieta(TDgpaghe, Tdgpaghe);
                context.SaveChanges();
                // The key is copied back after SaveChanges, so a new row's generated Id reaches
                // the caller's object and a later save finds and updates that row instead of
                // adding another.
                TDgpaghe.Id = Tdgpaghe.Id;
            }
        }

        #region HOTEL
        /// <summary>
        /// Copies the hotel settings from VarieHotel.GetObviTix into the view model, then turns
        /// each stored colour name into the matching ListaColori entry.
        /// </summary>
        public Obvitix GetDatiModuloHotel()
        {
            Obvitix DatiModuloHotelVisu = new Obvitix();
            LibreriaHotel.Model.Obvitix DatiModuloHotel = VarieHotel.GetObviTix();

            GestioneDB.CopiaProprieta(DatiModuloHotel, DatiModuloHotelVisu);

            // The entries found are the same instances that GetCaricaColoriZENRELOR returns. A
            // null name, or one that is not a Brushes property, leaves the property null.
            DatiModuloHotelVisu.ColoreBookingOccupata = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreBookingOccupata);
            DatiModuloHotelVisu.ColoreBookingPrenotata = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreBookingPrenotata);
            DatiModuloHotelVisu.ColoreBookingPartita = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreBookingPartita);
            DatiModuloHotelVisu.ColoreTableauOccupata = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauOccupata);
            DatiModuloHotelVisu.ColoreTableauLibera = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauLibera);
            DatiModuloHotelVisu.ColoreTableauArrivo = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauArrivo);
            DatiModuloHotelVisu.ColoreTableauPartenza = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauPartenza);
            DatiModuloHotelVisu.ColoreTableauPartenzaArrivo = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauPartenzaArrivo);
            DatiModuloHotelVisu.ColoreTableauChiusa = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreTableauChiusa);
            DatiModuloHotelVisu.ColoreBookingPassante = ListaColori.FirstOrDefault(x => x.Descrizione == DatiModuloHotel.ColoreBookingPassante);
            return DatiModuloHotelVisu;
        }

        /// <summary>
        /// Saves the hotel settings to the row with Id 1, creating it when missing, and returns the
        /// result of GestioneDB.Salvadati.
        /// </summary>
        public bool AggiornaObviTix(Obvitix itemdarec)
        {
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.obvitix DatiModuloHotel = null;
                var NuovoRecord = false;
                DatiModuloHotel = context.obvitix.FirstOrDefault(z => z.Id == 1);

                if (DatiModuloHotel == null)
                {
                    DatiModuloHotel = new();
                    DatiModuloHotel.Id = 1;
                    NuovoRecord = true;
                }
                GestioneDB.CopiaProprieta(itemdarec, DatiModuloHotel);
                // A department id of 0 is stored as null for each of the four quota ids. For
                // example, IdRepartoQuota2 = 0 is saved as null, while 5 stays 5.
                if (DatiModuloHotel.IdRepartoQuota1 == 0)
                    DatiModuloHotel.IdRepartoQuota1 = null;
                if (DatiModuloHotel.IdRepartoQuota2 == 0)
                    DatiModuloHotel.IdRepartoQuota2 = null;
                if (DatiModuloHotel.IdRepartoQuota3 == 0)
                    DatiModuloHotel.IdRepartoQuota3 = null;
                if (DatiModuloHotel.IdRepartoQuota4 == 0)
                    DatiModuloHotel.IdRepartoQuota4 = null;
                // The colour properties arrive as Tabelle entries and are stored back as names.
                // Each name is looked up in ListaColori and that entry's Descrizione is saved.
                DatiModuloHotel.ColoreBookingOccupata = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreBookingOccupata.Descrizione).Descrizione;
                DatiModuloHotel.ColoreBookingPrenotata = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreBookingPrenotata.Descrizione).Descrizione;
                DatiModuloHotel.ColoreBookingPartita = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreBookingPartita.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauOccupata = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauOccupata.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauLibera = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauLibera.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauArrivo = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauArrivo.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauPartenza = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauPartenza.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauPartenzaArrivo = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauPartenzaArrivo.Descrizione).Descrizione;
                DatiModuloHotel.ColoreTableauChiusa = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreTableauChiusa.Descrizione).Descrizione;
                // The passing-booking colour is optional: a null entry or an empty Descrizione
                // stores null, and any other name goes through the same lookup as the others.
                if (itemdarec.ColoreBookingPassante != null && itemdarec.ColoreBookingPassante.Descrizione != "")
                    DatiModuloHotel.ColoreBookingPassante = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.ColoreBookingPassante.Descrizione).Descrizione;
                else
                    DatiModuloHotel.ColoreBookingPassante = null;

                // The row is added only after every property and colour is set, so a new row is
                // inserted complete in a single save.
                if (NuovoRecord)
                    context.obvitix.Add(DatiModuloHotel);
                var ret = GestioneDB.Salvadati(context);
                return ret;
            }

        }

        /// <summary>
        /// Returns the field itself, not a copy, so changes a caller makes to this collection also
        /// change the colours the hotel read and save methods can match.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            return ListaColori;
        }

        /// <summary>
        /// Returns all hotel price lists sorted by Descrizione, each copied into a Ctrhotel, after
        /// a leading null entry. Three stored lists give a collection of four items.
        /// </summary>
        internal ObservableCollection<Ctrhotel> GetListiniHotel()
        {
            using (var context = new LibreriaDBContext())
            {
                ObservableCollection<Ctrhotel> TListinoHotel = new();
                TListinoHotel.Add(null);
                foreach (var ctrhotel in (context.ctrhotel.OrderBy(o => o.Descrizione))!)
                {
                    Ctrhotel TCtrhotel = new();
                    GestioneDB.CopiaProprieta(ctrhotel, TCtrhotel);
                    TListinoHotel.Add(TCtrhotel);
                }
                return TListinoHotel;
            }
        }

        /// <summary>
        /// Loads the articoli rows whose htlTipoServizio is "A", sorted by Descrizione and copied
        /// into Servizi, after a leading null entry.
        /// </summary>
        internal ObservableCollection<Servizi> GetArrangiamenti()
        {
            using (var LibreriaDBContext = new LibreriaDBContext())
            {
                ObservableCollection<Servizi> oTService = new();
                oTService.Add(null);
                foreach (var src in (LibreriaDBContext.articoli.Where(x => x.htlTipoServizio == "A").OrderBy(o => o.Descrizione))!)
                {
                    Servizi oTArticolo = new();
                    GestioneDB.CopiaProprieta(src, oTArticolo);
                    oTService.Add(oTArticolo);
                }
                return oTService;
            }
        }

        /// <summary>
        /// Loads the channels whose Tipo equals tipo, sorted by Descrizione, after a leading null
        /// entry. An unknown tipo gives a list that holds only that null.
        /// </summary>
        internal ObservableCollection<Canali> GetCanali(string tipo)
        {
            using (var LibreriaDBContext = new LibreriaDBContext())
            {
                ObservableCollection<Canali> obsTCanali = new();
                obsTCanali.Add(null);
                foreach (var src in (LibreriaDBContext.canali.Where(x => x.Tipo == tipo).OrderBy(o => o.Descrizione))!)
                {
                    Canali oTcanali = new();
                    GestioneDB.CopiaProprieta(src, oTcanali);
                    obsTCanali.Add(oTcanali);
                }
                return obsTCanali;
            }
        }        

        /// <summary>
        /// Returns the cancellation policies that are not obsolete, where a null swObsoleto also
        /// counts as not obsolete. The first entry is a Tabelle with Id 0 and an empty Descrizione
        /// rather than null, and only Id and Descrizione are copied.
        /// </summary>
        internal ObservableCollection<Tabelle> GetPolitiche()
        {
            using (var context = new LibreriaDBContext())
            {
                ObservableCollection<Tabelle> TListinoHotel = new();
                TListinoHotel.Add(new Tabelle { Id = 0, Descrizione = "" });
                foreach (var item in (context.cancellationpolicy.Where(x => x.swObsoleto == null || x.swObsoleto == false).OrderBy(o => o.Descrizione))!)
                {
                    Tabelle Tctrhotel = new();
                    Tctrhotel.Id = item.Id;
                    Tctrhotel.Descrizione = item.Descrizione;
                    TListinoHotel.Add(Tctrhotel);
                }
                return TListinoHotel;
            }
        }
        #endregion

        public ObservableCollection<Reparti> CaricaReparti()
        {
            using (var context = new LibreriaDBContext())
            {
                ObservableCollection<Reparti> TReparti = new();
                // The empty first entry keeps bridator default Id. The hotel save turns a zero
                // department id into null.
                TReparti.Add(new Reparti() { Descrizione = String.Empty });
                // After the blank entry, every department is copied in Descrizione order, with no
                // filter on the rows.
                foreach (var reparti in (context.reparti.OrderBy(o => o.Descrizione))!)
                {
                    Reparti Treparti = new();
                    GestioneDB.CopiaProprieta(reparti, Treparti);
                    TReparti.Add(Treparti);
                }
                return TReparti;
            }
        }

        #region CONTABILITA
        /// <summary>
        /// Returns the accounting settings from the row with Id 1. When that row is missing, it
        /// inserts a row filled with default values and returns a new, unfilled Dgcontabilita. The
        /// stored defaults appear from the next call onward.
        /// </summary>
        internal Dgcontabilita GetDatiModuloContabilita()
        {
            int InteressiLiquidazioneTrimestrale = 1;
            int PercentualeAccontoIva = 88;
            Dgcontabilita TDgContabilita = new();
            modelLibreria.dgcontabilita DatiModuloContabilita = null;
            using (var context = new LibreriaDBContext())
            {
                DatiModuloContabilita = context.dgcontabilita.FirstOrDefault(x => x.Id == 1);
                if (DatiModuloContabilita == null)
                {

                    // These defaults exist only in this insert path. AggiornaDGContabilita copies
                    // whatever the caller sends and does not apply them.
                    DatiModuloContabilita = new();
                    DatiModuloContabilita.Id = 1;
                    DatiModuloContabilita.TipoInterrogazionePN = "PN";
                    DatiModuloContabilita.swIvaindeducibileCosto = false;
                    DatiModuloContabilita.CampoFocusPN = "CA";
                    DatiModuloContabilita.swContiBloccati = false;
                    DatiModuloContabilita.TipoTotaliRegistriIva = "P";
                    DatiModuloContabilita.swRiepilogoSezionali = false;
                    DatiModuloContabilita.InteressiLiquidazioneTrimestrale = InteressiLiquidazioneTrimestrale;
                    DatiModuloContabilita.ImportoMinimoVersamentoIva = 25.82M;
                    DatiModuloContabilita.DataRegistrazioneProposta = "S";
                    DatiModuloContabilita.QuadraturaRegistrazioneSbilanciata = "A";
                    DatiModuloContabilita.EsercizioDataRegistrazione = "S";
                    DatiModuloContabilita.PercentualeAccontoIva = PercentualeAccontoIva;
                    DatiModuloContabilita.ImportoMinimoAccontoIva = 103.29M;
                    context.dgcontabilita.Add(DatiModuloContabilita);
                    var res = GestioneDB.Salvadati(context);
                }
                else
                    GestioneDB.CopiaProprieta(DatiModuloContabilita, TDgContabilita);
                // In the branch that inserts the row, this object was never filled, and the save
                // result is not checked.
                return TDgContabilita;
            }
        }

        /// <summary>
        /// Writes the accounting settings to the row with Id 1, creating it when missing, and
        /// returns the result of GestioneDB.Salvadati. It follows the same order as the warehouse
        /// update: find, copy, add if new, save.
        /// </summary>
        public bool AggiornaDGContabilita(Dgcontabilita itemdarec)
        {
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.dgcontabilita DatiModuloContabilita = null;
                var NuovoRecord = false;
                DatiModuloContabilita = context.dgcontabilita.FirstOrDefault(z => z.Id == 1);
                if (DatiModuloContabilita == null)
                {
                    DatiModuloContabilita = new();
                    DatiModuloContabilita.Id = 1;
                    NuovoRecord = true;
                }
                GestioneDB.CopiaProprieta(itemdarec, DatiModuloContabilita);
                if (NuovoRecord)
                    context.dgcontabilita.Add(DatiModuloContabilita);
                var ret = GestioneDB.Salvadati(context);
                return ret;
            }
        }
        #endregion

        #region PRESENZE
        /// <summary>
        /// Reads the attendance settings as the first row loaded by CaricaDati. An empty table
        /// gives null.
        /// </summary>
        private Dgpresenze CaricaDgPresenze()//singleton      
        {

            return GestioneDB.CaricaDati<Dgpresenze, modelLibreria.dgpresenze>(new LibreriaDBContext()).FirstOrDefault();

        }

        public Dgpresenze GetDgPresenze()
        {
            return CaricaDgPresenze();
        }

        /// <summary>
        /// Lists every gpparametriterminale row as a Tabelle with only Id and Descrizione, in
        /// database order and with no leading blank entry.
        /// </summary>
        private ObservableCollection<Tabelle> CaricaPresenzeAcquisizioneTimbrature()
        {
            ObservableCollection<Tabelle> TPresenze = new();
            using (var context = new LibreriaDBContext())
                foreach (var item in context.gpparametriterminale)
                    TPresenze.Add(new Tabelle() { Id = item.Id, Descrizione = item.Descrizione });
            return TPresenze;
        }

        public ObservableCollection<Tabelle> GetPresenzeAcquisizioneTimbrature()
        {
            return (CaricaPresenzeAcquisizioneTimbrature());
        }

        /// <summary>
        /// Saves the attendance settings by the caller's Id, adding a new row when none matches. It
        /// saves with SaveChanges directly, so a failure raises an exception instead of returning a
        /// flag.
        /// </summary>
        public void AggiornaDGPresenze(Dgpresenze TDgpresenze)
        {
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.dgpresenze Tdgpresenze = context.dgpresenze.FirstOrDefault(z => z.Id == TDgpresenze.Id);
                if (Tdgpresenze == null)
                {
                    Tdgpresenze = new();
                    context.dgpresenze.Add(Tdgpresenze);
                }
                GestioneDB.CopiaProprieta(TDgpresenze, Tdgpresenze);
                context.SaveChanges();
                // Copies the generated key back, so repeated saves from the same object update one
                // row.
                TDgpresenze.Id = Tdgpresenze.Id;
            }
        }
        #endregion

        /// <summary>
        /// Loads the articoli rows whose htlTipoServizio is "S", sorted by Descrizione. Unlike
        /// GetArrangiamenti, the list has no leading null entry.
        /// </summary>
        public ObservableCollection<Servizi> CaricaServizi()
        {
            using (var LibreriaDBContext = new LibreriaDBContext())
            {
                ObservableCollection<Servizi> oTService = new();
                foreach (var src in (LibreriaDBContext.articoli.Where(z => z.htlTipoServizio == "S").OrderBy(o => o.Descrizione))!)
                {
                    Servizi oTArticolo = new();
                    GestioneDB.CopiaProprieta(src, oTArticolo);
                    oTService.Add(oTArticolo);
                }
                return oTService;
            }
        }
        #region RISTO
        
        /// <summary>
        /// Returns the first restaurant settings row, or null when the table is empty.
        /// </summary>
        public Dgristo CaricaiDatiModuloRisto()
        {
            return GestioneDB.CaricaDati<Dgristo, modelLibreria.dgristo>(new LibreriaDBContext()).FirstOrDefault();
        }

        /// <summary>
        /// Saves the restaurant settings by the caller's Id, adding a row when none matches, and
        /// saves with SaveChanges directly.
        /// </summary>
        public void AggiornaDGRisto(Dgristo TDGRisto)
        {
            using (var context = new LibreriaDBContext())
            {
                modelLibreria.dgristo Tdgristo = context.dgristo.FirstOrDefault(z => z.Id == TDGRisto.Id);
                if (Tdgristo == null)
                {
                    Tdgristo = new();
                    context.dgristo.Add(Tdgristo);
                }
                GestioneDB.CopiaProprieta(TDGRisto, Tdgristo);
                // The generated Id is not written back to TDGRisto, unlike the payroll and
                // attendance saves.
                context.SaveChanges();
            }
        }
        #endregion

        internal ObservableCollection<Tabelle> GetListaStatiEventi()
        {
            using (var LibreriaDBContext = new LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the query inside the using
                // block, so the rows are read before the context is disposed. Every entry starts
                // with Selezionato set to false.
                return new ObservableCollection<Tabelle>(LibreriaDBContext.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "STATOCONT").Select(tabparams => new Tabelle { Codice = tabparams.Codice, Descrizione = tabparams.Descrizione, Selezionato = false }));
            }

        }

        /// <summary>
        /// Reads the Valori text of the first tabellaparametri row with TipoTabella "PO" and splits
        /// it into terms. Both a missing row and a null Valori give an empty list.
        /// </summary>
        internal List<string> GetTerminiAggiuntivi()
        {
            string? valori;
            using (var context = new LibreriaDBContext())
            {
                valori = context.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "PO").Select(tabparams => tabparams.Valori).FirstOrDefault();
                if (valori == null)
                    return new();
                // For example, "a|b|c" gives three entries, and an empty string gives a single
                // empty entry.
                return valori.Split('|').ToList();
            }
        }
        /// <summary>
        /// Stores the terms as one '|'-separated string in the "PO" row of tabellaparametri,
        /// creating that row when it is missing.
        /// </summary>
        internal void SalvaTerminiAggintivi(List<string> valori)
        {
            using (var context = new LibreriaDBContext())
            {
                var t = context.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "PO").FirstOrDefault();
                if (t == null)
                {
                    t = new();
                    t.TipoTabella = "PO";
                    context.tabellaparametri.Add(t);
                }
                t.Valori = String.Empty;
                // A separator is added only between items. For example, ["a","b"] becomes "a|b",
                // and an empty list becomes an empty string, which GetTerminiAggiuntivi reads back
                // as one empty entry.
                for (int i = 0; i < valori.Count; i++)
                {
                    t.Valori += valori[i];
                    if (i < valori.Count - 1)
                        t.Valori += "|";
                }
                GestioneDB.Salvadati(context);
            }
        }
    }
}
