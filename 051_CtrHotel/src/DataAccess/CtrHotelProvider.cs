/*
 * Loads hotel contract data from the database into observable model collections: the hotels with
 * their references, the seasons and dates of a reference, and the resource types. Each loader
 * opens its own LibreriaDBContext, reads the query inside the using block, and copies every
 * database row into a new model object through GestioneDB.CopiaProprieta. The constructor builds
 * the colour list first, and CaricaCtrHotel relies on it to turn a stored colour name back into a
 * list entry. Two loaders refill shared fields (ListaCtrHotelStagioni, ListaTR), so a later call
 * replaces what an earlier one stored there.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using CtrHotel.Model;
using System.Collections.ObjectModel;
using System.Windows.Media;
using System.Reflection;
using System.Windows;
using Libreria;
using System.Linq;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        /// <summary>	
        /// Nome : ListaColori
        /// Descrizione : Definisce la Lista di tutti i colori possibili per un Ctrhotel
        /// 
        /// </summary>
        private ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        /// <summary>	
        /// Nome : ListaTR
        /// Descrizione : Definisce la Lista di tutti i tipologierisorse
        /// 
        /// </summary>
        private ObservableCollection<Tipologierisorse> ListaTR = new ObservableCollection<Tipologierisorse>();
        /// <summary>	
        /// Nome : ListaServizi
        /// Descrizione : Definisce la Lista di tutti i Servizi
        /// 
        /// </summary>
        private ObservableCollection<Servizi> ListaServizi = new ObservableCollection<Servizi>();
        /// <summary>	
        /// Nome : ListaReparti
        /// Descrizione : Definisce la Lista di tutti i Reparti
        /// 
        /// </summary>
        private ObservableCollection<Reparti> ListaReparti = new ObservableCollection<Reparti>();
        /// <summary>	
        /// Nome : ListaArrangiamenti
        /// Descrizione : Definisce la Lista di tutti i Servizi
        /// 
        /// </summary>
        private ObservableCollection<Servizi> ListaArrangiamenti = new ObservableCollection<Servizi>();
        /// <summary>	
        /// Nome : ListaCtrHotelStagioni
        /// Descrizione : Definisce la Lista le ListaCtrHotelStagioni di un Ctrhotel
        /// 
        /// </summary>
        private ObservableCollection<Ctrhotelstagioni> ListaCtrHotelStagioni = new ObservableCollection<Ctrhotelstagioni>();
        /// <summary>	
        /// Nome : ListaSS
        /// Descrizione : Definisce la Lista degli scontisupplementi
        /// 
        /// </summary>
        private ObservableCollection<Scontisupplementi> ListaSS = new ObservableCollection<Scontisupplementi>();
        /// <summary>	
        /// Nome : CtrHotelProvider
        /// Descrizione : Creo una Lista di Colori disponibili
        /// 
        /// </summary>
        public CtrHotelProvider()
        {
            // Every public property of the WPF Brushes class becomes a colour entry whose
            // Descrizione is the property name, so a property Red gives the entry "Red"; stored
            // hotel colours are matched against these names.
            foreach (PropertyInfo pr in typeof(Brushes).GetProperties())
                ListaColori.Add(new Tabelle { Descrizione = pr.Name });
            // An empty Tabelle is inserted at position 0 after the loop, so the list always starts
            // with a blank entry ahead of all colour names.
            ListaColori.Insert(0, new Tabelle());
        }
        /// <summary>	
        /// Nome : CaricaCtrHotel
        /// Descrizione : Carica Tutta la Lista di tutti i Ctrhotel
        /// 
        /// </summary>
        private ObservableCollection<Ctrhotel> CaricaCtrHotel()
        {
            ObservableCollection<Ctrhotel> lista = new ObservableCollection<Ctrhotel>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each hotel is projected together with its reference rows; the inner ToList gives
                // each hotel its references as a list when the outer query is read below.
                var lst =
                    from Tctrhotel in DNROC.ctrhotel
                    select new
                    {
                        ctrhotel = Tctrhotel,
                        ctrhotelriferimenti = (from z in DNROC.ctrhotelriferimenti where z.IdCtrHotel == Tctrhotel.Id select z).ToList(),
                    };
                // The query runs here, while DNROC is still open; reading it after the using block
                // would use a disposed context.
                foreach (var record in lst)
                {
                    Ctrhotel riga = new Ctrhotel();
                    GestioneDB.CopiaProprieta(record.ctrhotel, riga);
                    // The lookup is skipped when the stored name is null; a name with no match in
                    // ListaColori makes FirstOrDefault return null.
                    if (record.ctrhotel.Colore != null)
                        riga.Colore = ListaColori.Where(o => o.Descrizione == record.ctrhotel.Colore).FirstOrDefault();
                    riga.CtrHotelRiferimenti = new ObservableCollection<Ctrhotelriferimenti>();
                    // References are walked in ascending Id order, so UltimoRiferimento ends up
                    // holding the Riferimento of the highest Id; for ids 3, 7 and 5 it takes the
                    // value from row 7. A hotel with no references is not assigned here.
                    foreach (var rigariferimento in record.ctrhotelriferimenti.OrderBy(o => o.Id))
                    {
                        Ctrhotelriferimenti rigarif = new Ctrhotelriferimenti();
                        GestioneDB.CopiaProprieta(rigariferimento, rigarif);
                        riga.CtrHotelRiferimenti.Add(rigarif);
                        riga.UltimoRiferimento = rigarif.Riferimento;
                    }
                    lista.Add(riga);
                }
            }
            // Sorting by Descrizione happens in memory after loading, and the result is a new
            // collection built from the sorted sequence.
            ObservableCollection<Ctrhotel> ordinata = new ObservableCollection<Ctrhotel>(lista.OrderBy(o => o.Descrizione));
            return ordinata;
        }
        /// <summary>	
        /// Nome : CaricaCtrHotelRiferimenti
        /// Descrizione : Carica Tutta la Lista di tutti i CtrhotelRiferimenti ( I riferimenti degli alberghi )
        /// 
        /// </summary>
        private ObservableCollection<Ctrhotelriferimenti> CaricaCtrHotelRiferimenti(int idctrhotel)
        {
            ObservableCollection<Ctrhotelriferimenti> lista = new ObservableCollection<Ctrhotelriferimenti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // No ordering is applied, so rows come back in whatever order the database returns
                // them; an id with no rows gives an empty collection.
                var lst = from z in DNROC.ctrhotelriferimenti where z.IdCtrHotel == idctrhotel select z;
                foreach (ctrhotelriferimenti record in lst)
                {
                    Ctrhotelriferimenti riga = new Ctrhotelriferimenti();
                    GestioneDB.CopiaProprieta(record, riga);
                    // GiornoArrivo is nullable in the row; the cast runs only when it has a value,
                    // otherwise the model keeps what CopiaProprieta left.
                    if (record.GiornoArrivo != null)
                        riga.GiornoArrivo = (int)record.GiornoArrivo;
                    lista.Add(riga);
                }
            }
            return lista;
        }
        /// <summary>	
        /// Nome : CaricaCtrHotelStagioni
        /// Descrizione : Carica la lista delle CtrHotelStagioni di un Ctrhotel
        /// 
        /// </summary>
        private ObservableCollection<Ctrhotelstagioni> CaricaCtrHotelStagioni(int idctrhotelriferimento)
        {
            // The shared field is emptied first, so seasons loaded for an earlier reference don't
            // mix with the new ones.
            ListaCtrHotelStagioni.Clear();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each season is projected with its date rows, materialised per season so they can
                // be copied into CtrHotelDate below.
                var lst =
                    from Tctrhotelstag in DNROC.ctrhotelstagioni where Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento
                        select new
                        {
                            ctrhotelstagioni = Tctrhotelstag,
                            ctrhoteldate = (from z in DNROC.ctrhoteldate where z.IdCtrHotelStagioni == Tctrhotelstag.Id select z).ToList(),
                        };
                foreach (var record in lst)
                {
                    Ctrhotelstagioni riga = new Ctrhotelstagioni();
                    GestioneDB.CopiaProprieta(record.ctrhotelstagioni, riga);
                    riga.CtrHotelDate = new ObservableCollection<Ctrhoteldate>();
                    foreach (ctrhoteldate rigadate in record.ctrhoteldate)
                    {
                        Ctrhoteldate rigad = new Ctrhoteldate();
                        GestioneDB.CopiaProprieta(rigadate, rigad);
                        riga.CtrHotelDate.Add(rigad);
                    }
                    ListaCtrHotelStagioni.Add(riga);
                }
            }
            // The returned collection is a copy sorted by Stagione; ListaCtrHotelStagioni itself
            // stays in load order but holds the same season objects.
            ObservableCollection<Ctrhotelstagioni> ordinata = new ObservableCollection<Ctrhotelstagioni>(ListaCtrHotelStagioni.OrderBy(z => z.Stagione));
            return ordinata;
        }
        /// <summary>	
        /// Nome : CaricaCtrHotelDate
        /// Descrizione : Carica la lista delle CtrHotelDate di una CtrHotelStagione
        /// 
        /// </summary>
        private ObservableCollection<Ctrhoteldate> CaricaCtrHotelDate(int idctrhotelstagioni)
        {
            ObservableCollection<Ctrhoteldate> lista = new ObservableCollection<Ctrhoteldate>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only the dates of the given season are read, without ordering.
                var lst = from z in DNROC.ctrhoteldate where z.IdCtrHotelStagioni == idctrhotelstagioni select z;
                foreach (ctrhoteldate record in lst)
                {
                    Ctrhoteldate riga = new Ctrhoteldate();
                    GestioneDB.CopiaProprieta(record, riga);
                    lista.Add(riga);
                }
            }
            return lista;
        }
        /// <summary>	
        /// Nome : CaricaTR
        /// Descrizione : Carica Tutta la Lista di tutti i Tipologierisorse
        /// 
        /// </summary>
        private ObservableCollection<Tipologierisorse> CaricaTR()
        {
            // ListaTR is cleared and refilled on every call.
            ListaTR.Clear();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Types with Tipo "R" or "O" are left out, and the rest are sorted by Tipo in the
                // query itself.
                IOrderedQueryable<tipologierisorse> lst = from tipologie in DNROC.tipologierisorse
                                                         where tipologie.Tipo != "R" && tipologie.Tipo != "O"
                                                         orderby tipologie.Tipo
                                                         select tipologie;
                foreach (tipologierisorse riga in lst)
                {
                    Tipologierisorse record = new Tipologierisorse();
                    GestioneDB.CopiaProprieta(riga, record);
                    ListaTR.Add(record);
                }
            }
            // AncheTutti refers to the same collection as ListaTR, not a copy, so a caller holding
            // an earlier result sees it cleared and refilled by the next call.
            ObservableCollection<Tipologierisorse> AncheTutti = ListaTR;
            return AncheTutti;
        }
    }
}
