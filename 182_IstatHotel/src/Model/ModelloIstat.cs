/*
 * Holds one hotel's monthly guest-movement form as a flat set of properties that outside code
 * fills in, with ZENRELORModel supplying the OnPropertyChanged call each setter makes. Data comes
 * in only through assignments, and no member reads another except the Totale getter, which adds
 * RiportoPrecedente and Arrivati each time it is read. The country and province sections are 25
 * numbered slots each: a name plus nullable arrival and departure counts. Each section also has
 * two DatiIstat collections and separately stored totals. Nothing keeps slots, collections and
 * totals in agreement, so their consistency depends on the caller. The order of assignments never
 * changes a stored value.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace IstatHotel.Model
{
    /// <summary>
    /// One monthly tourism statistics form for one hotel, shaped for binding to the screen. It
    /// holds the hotel details, the guest movement totals, and 25 fixed slots each for foreign
    /// countries and home provinces, with their own totals. Every setter stores the value and
    /// raises a change for bridator own property name through the base model. Only Totale is computed.
    /// Nothing here checks ranges, so negative counts or departures larger than arrivals are stored
    /// as given.
    /// </summary>
    public class ModelloIstat : ZENRELORModel
    {
        /// <summary>
        /// Starts at 0 as an int field default; nothing here assigns or increments it, so any
        /// numbering comes from whoever sets Progressivo.
        /// </summary>
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                // The field is written before OnPropertyChanged runs, so a listener that reads
                // Progressivo inside the change handler sees the new number; with the two lines
                // swapped it would read the old one.
                progressivo = value;
                // No comparison with the previous value comes first, so assigning the same number
                // again still raises a change notification.
                OnPropertyChanged(nameof(Progressivo));
            }
        }
        /// <summary>
        /// Kept as text, not as a date type: nothing here parses or checks it, so any format, an
        /// empty string or null is stored as given.
        /// </summary>
        private string datamodello;
        public string DataModello
        {
            get { return datamodello; }
            set
            {
                // Listeners bound to DataModello hear of every assignment, including one that
                // repeats the current text.
                datamodello = value;
                OnPropertyChanged(nameof(DataModello));
            }
        }
        /// <summary>
        /// Starts null, like every other string field in this class except tipoitaliani.
        /// </summary>
        private string comune;
        public string Comune
        {
            get { return comune; }
            set
            {
                comune = value;
                OnPropertyChanged(nameof(Comune));
            }
        }
        /// <summary>
        /// Free text with no check against a list of allowed values; the getter returns exactly
        /// what was assigned.
        /// </summary>
        private string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                OnPropertyChanged(nameof(TipoEsercizio));
            }
        }
        /// <summary>
        /// Stored and returned unchanged, with no trimming or case change.
        /// </summary>
        private string denominazione;
        public string Denominazione
        {
            get { return denominazione; }
            set
            {
                denominazione = value;
                OnPropertyChanged(nameof(Denominazione));
            }
        }
        /// <summary>
        /// Kept as a string, so a numeric-looking value is never compared or ranked here.
        /// </summary>
        private string categoria;
        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                OnPropertyChanged(nameof(Categoria));
            }
        }
        /// <summary>
        /// Starts null: no constructor or initializer in this class creates the collection, so a
        /// reader sees null until a caller assigns one.
        /// </summary>
        private ObservableCollection<DatiIstat> listastraniericompleta;
        public ObservableCollection<DatiIstat> ListaStranieriCompleta
        {
            get { return listastraniericompleta; }
            set
            {
                // A change is raised here only when the whole collection is replaced; adding or
                // removing items in the same instance is reported by the ObservableCollection
                // itself, not through this property.
                listastraniericompleta = value;
                OnPropertyChanged(nameof(ListaStranieriCompleta));
            }
        }
        /// <summary>
        /// A second collection for the same section; nothing in this class copies, filters or syncs
        /// it with ListaStranieriCompleta, so the two can hold different items.
        /// </summary>
        private ObservableCollection<DatiIstat> listastranieri;
        public ObservableCollection<DatiIstat> ListaStranieri
        {
            get { return listastranieri; }
            set
            {
                // Assigning the same instance here and to ListaStranieriCompleta makes both
                // properties point at one collection, so an item added through either shows in
                // both.
                listastranieri = value;
                OnPropertyChanged(nameof(ListaStranieri));
            }
        }
        /// <summary>
        /// The only field with an initializer, so a new form reads PROVINCIA here until reassigned;
        /// no member of this class reads the value or changes behavior on it.
        /// </summary>
        private string tipoitaliani = "PROVINCIA";
        public string TipoItaliani
        {
            get { return tipoitaliani; }
            set
            {
                // Assigning null is allowed and replaces the starting text; nothing restores it
                // afterwards.
                tipoitaliani = value;
                OnPropertyChanged(nameof(TipoItaliani));
            }
        }
        /// <summary>
        /// Starts null like the foreign collections; the Italian section has the same
        /// two-collection layout with no link between its lists.
        /// </summary>
        private ObservableCollection<DatiIstat> listaitalianicompleta;
        public ObservableCollection<DatiIstat> ListaItalianiCompleta
        {
            get { return listaitalianicompleta; }
            set
            {
                // Replacing the collection raises a change for ListaItalianiCompleta only, not for
                // ListaItaliani.
                listaitalianicompleta = value;
                OnPropertyChanged(nameof(ListaItalianiCompleta));
            }
        }
        /// <summary>
        /// Independent of ListaItalianiCompleta and of the Provincia slots; filling this list sets
        /// no numbered province property.
        /// </summary>
        private ObservableCollection<DatiIstat> listaitaliani;
        public ObservableCollection<DatiIstat> ListaItaliani
        {
            get { return listaitaliani; }
            set
            {
                listaitaliani = value;
                OnPropertyChanged(nameof(ListaItaliani));
            }
        }

        /// <summary>
        /// One of the two inputs to Totale. Its setter raises a change for RiportoPrecedente alone,
        /// so a listener bound to Totale is not told the sum moved.
        /// </summary>
        private int riportoprecedente;
        public int RiportoPrecedente
        {
            get { return riportoprecedente; }
            set
            {
                // Example: RiportoPrecedente 40 and Arrivati 15 make Totale read 55 at once, but
                // only a later change notice for Totale makes bound views show 55.
                riportoprecedente = value;
                OnPropertyChanged(nameof(RiportoPrecedente));
            }
        }
        /// <summary>
        /// The second input to Totale; like RiportoPrecedente it defaults to 0, so a new form reads
        /// Totale as 0.
        /// </summary>
        private int arrivati;
        public int Arrivati
        {
            get { return arrivati; }
            set
            {
                // Raises a change for Arrivati only; Totale's listeners are not notified by this
                // assignment.
                arrivati = value;
                OnPropertyChanged(nameof(Arrivati));
            }
        }
        /// <summary>
        /// Written by the Totale setter but read by no member, since the getter computes the sum
        /// instead.
        /// </summary>
        private int totale;
        public int Totale
        {
            // Computed on every read from the two properties, so it always matches them. Example:
            // RiportoPrecedente 40 and Arrivati 15 read as 55, even right after Totale was set to
            // 0. In the default unchecked context the int addition wraps past int.MaxValue instead
            // of throwing.
            get { return RiportoPrecedente+Arrivati; }
            set
            {
                // The assigned value lands in totale and has no effect on what the getter returns.
                totale = value;
                // Assigning any value to Totale still raises a change for Totale, which makes
                // listeners re-read the computed sum.
                OnPropertyChanged(nameof(Totale));
            }
        }
        /// <summary>
        /// Takes no part in Totale; nothing here computes a remaining count from Totale minus
        /// Partiti.
        /// </summary>
        private int partiti;
        public int Partiti
        {
            get { return partiti; }
            set
            {
                // Stored as given and announced under Partiti only.
                partiti = value;
                OnPropertyChanged(nameof(Partiti));
            }
        }
        /// <summary>
        /// Stored independently; no member relates it to Totale or Partiti.
        /// </summary>
        private int presenti;
        public int Presenti
        {
            get { return presenti; }
            set
            {
                // Raises a change for Presenti alone; no total is recomputed.
                presenti = value;
                OnPropertyChanged(nameof(Presenti));
            }
        }
        /// <summary>
        /// Plain int defaulting to 0, with no link to the guest counts or to any room total.
        /// </summary>
        private int camereoccupate;
        public int CamereOccupate
        {
            get { return camereoccupate; }
            set
            {
                // Announced under CamereOccupate only; nothing reads it inside this class.
                camereoccupate = value;
                OnPropertyChanged(nameof(CamereOccupate));
            }
        }
        /// <summary>
        /// Country slot 1 of 25. The name and its two counts are three independent properties, so
        /// changing or clearing the name leaves Nazione01Arrivati and Nazione01Partiti as they
        /// were.
        /// </summary>
        private string nazione01;
        public string Nazione01
        {
            get { return nazione01; }
            set
            {
                nazione01 = value;
                OnPropertyChanged(nameof(Nazione01));
            }
        }
        /// <summary>
        /// Nullable, so an unused slot reads null rather than 0, and a reader can tell an empty
        /// cell from an explicit zero.
        /// </summary>
        private int? nazione01arrivati;
        public int? Nazione01Arrivati
        {
            get { return nazione01arrivati; }
            set
            {
                nazione01arrivati = value;
                OnPropertyChanged(nameof(Nazione01Arrivati));
            }
        }
        /// <summary>
        /// Set on its own; nothing requires the arrival count for the same slot to be filled first.
        /// </summary>
        private int? nazione01partiti;
        public int? Nazione01Partiti
        {
            get { return nazione01partiti; }
            set
            {
                nazione01partiti = value;
                OnPropertyChanged(nameof(Nazione01Partiti));
            }
        }
        /// <summary>
        /// The same country name can be entered here and in another slot; the values are stored
        /// side by side and never merged.
        /// </summary>
        private string nazione02;
        public string Nazione02
        {
            get { return nazione02; }
            set
            {
                nazione02 = value;
                OnPropertyChanged(nameof(Nazione02));
            }
        }
        /// <summary>
        /// Setting this count does not touch StranieriArrivati; the foreign total changes only when
        /// it is assigned directly.
        /// </summary>
        private int? nazione02arrivati;
        public int? Nazione02Arrivati
        {
            get { return nazione02arrivati; }
            set
            {
                nazione02arrivati = value;
                OnPropertyChanged(nameof(Nazione02Arrivati));
            }
        }
        private int? nazione02partiti;
        public int? Nazione02Partiti
        {
            get { return nazione02partiti; }
            set
            {
                nazione02partiti = value;
                OnPropertyChanged(nameof(Nazione02Partiti));
            }
        }
        /// <summary>
        /// Slots are reached only through their fixed property names, with no indexer or array
        /// behind them, so code that walks all 25 has to name each one.
        /// </summary>
        private string nazione03;
        public string Nazione03
        {
            get { return nazione03; }
            set
            {
                nazione03 = value;
                OnPropertyChanged(nameof(Nazione03));
            }
        }
        private int? nazione03arrivati;
        public int? Nazione03Arrivati
        {
            get { return nazione03arrivati; }
            set
            {
                nazione03arrivati = value;
                OnPropertyChanged(nameof(Nazione03Arrivati));
            }
        }
        /// <summary>
        /// Reads null until assigned, even when Nazione03 holds a name.
        /// </summary>
        private int? nazione03partiti;
        public int? Nazione03Partiti
        {
            get { return nazione03partiti; }
            set
            {
                nazione03partiti = value;
                OnPropertyChanged(nameof(Nazione03Partiti));
            }
        }
        /// <summary>
        /// The name field starts null, not empty, so code formatting a never-filled slot gets null
        /// here.
        /// </summary>
        private string nazione04;
        public string Nazione04
        {
            get { return nazione04; }
            set
            {
                nazione04 = value;
                OnPropertyChanged(nameof(Nazione04));
            }
        }
        private int? nazione04arrivati;
        public int? Nazione04Arrivati
        {
            get { return nazione04arrivati; }
            set
            {
                nazione04arrivati = value;
                OnPropertyChanged(nameof(Nazione04Arrivati));
            }
        }
        /// <summary>
        /// A departure count can be set while the arrival count for the same slot stays null; the
        /// two are not required together.
        /// </summary>
        private int? nazione04partiti;
        public int? Nazione04Partiti
        {
            get { return nazione04partiti; }
            set
            {
                nazione04partiti = value;
                OnPropertyChanged(nameof(Nazione04Partiti));
            }
        }
        /// <summary>
        /// Slot order is positional only; nothing sorts countries by name or by count, so the order
        /// callers fill them in is kept.
        /// </summary>
        private string nazione05;
        public string Nazione05
        {
            get { return nazione05; }
            set
            {
                nazione05 = value;
                OnPropertyChanged(nameof(Nazione05));
            }
        }
        private int? nazione05arrivati;
        public int? Nazione05Arrivati
        {
            get { return nazione05arrivati; }
            set
            {
                nazione05arrivati = value;
                OnPropertyChanged(nameof(Nazione05Arrivati));
            }
        }
        private int? nazione05partiti;
        public int? Nazione05Partiti
        {
            get { return nazione05partiti; }
            set
            {
                nazione05partiti = value;
                OnPropertyChanged(nameof(Nazione05Partiti));
            }
        }
        private string nazione06;
        public string Nazione06
        {
            get { return nazione06; }
            set
            {
                nazione06 = value;
                OnPropertyChanged(nameof(Nazione06));
            }
        }
        /// <summary>
        /// Assigning null raises a change like any other value, which lets a bound cell be cleared
        /// back to empty.
        /// </summary>
        private int? nazione06arrivati;
        public int? Nazione06Arrivati
        {
            get { return nazione06arrivati; }
            set
            {
                nazione06arrivati = value;
                OnPropertyChanged(nameof(Nazione06Arrivati));
            }
        }
        private int? nazione06partiti;
        public int? Nazione06Partiti
        {
            get { return nazione06partiti; }
            set
            {
                nazione06partiti = value;
                OnPropertyChanged(nameof(Nazione06Partiti));
            }
        }
        /// <summary>
        /// Any string is accepted, including one that matches a province name; the country block
        /// does not check what kind of place it names.
        /// </summary>
        private string nazione07;
        public string Nazione07
        {
            get { return nazione07; }
            set
            {
                nazione07 = value;
                OnPropertyChanged(nameof(Nazione07));
            }
        }
        private int? nazione07arrivati;
        public int? Nazione07Arrivati
        {
            get { return nazione07arrivati; }
            set
            {
                nazione07arrivati = value;
                OnPropertyChanged(nameof(Nazione07Arrivati));
            }
        }
        private int? nazione07partiti;
        public int? Nazione07Partiti
        {
            get { return nazione07partiti; }
            set
            {
                nazione07partiti = value;
                OnPropertyChanged(nameof(Nazione07Partiti));
            }
        }
        /// <summary>
        /// Same store-then-notify shape as every slot setter, with nameof keeping the raised name
        /// in step if the property is renamed.
        /// </summary>
        private string nazione08;
        public string Nazione08
        {
            get { return nazione08; }
            set
            {
                nazione08 = value;
                OnPropertyChanged(nameof(Nazione08));
            }
        }
        private int? nazione08arrivati;
        public int? Nazione08Arrivati
        {
            get { return nazione08arrivati; }
            set
            {
                nazione08arrivati = value;
                OnPropertyChanged(nameof(Nazione08Arrivati));
            }
        }
        private int? nazione08partiti;
        public int? Nazione08Partiti
        {
            get { return nazione08partiti; }
            set
            {
                nazione08partiti = value;
                OnPropertyChanged(nameof(Nazione08Partiti));
            }
        }
        /// <summary>
        /// Nothing links this slot to the DatiIstat lists; filling ListaStranieri does not populate
        /// Nazione09 or any other numbered slot.
        /// </summary>
        private string nazione09;
        public string Nazione09
        {
            get { return nazione09; }
            set
            {
                nazione09 = value;
                OnPropertyChanged(nameof(Nazione09));
            }
        }
        private int? nazione09arrivati;
        public int? Nazione09Arrivati
        {
            get { return nazione09arrivati; }
            set
            {
                nazione09arrivati = value;
                OnPropertyChanged(nameof(Nazione09Arrivati));
            }
        }
        private int? nazione09partiti;
        public int? Nazione09Partiti
        {
            get { return nazione09partiti; }
            set
            {
                nazione09partiti = value;
                OnPropertyChanged(nameof(Nazione09Partiti));
            }
        }
        private string nazione10;
        public string Nazione10
        {
            get { return nazione10; }
            set
            {
                nazione10 = value;
                OnPropertyChanged(nameof(Nazione10));
            }
        }
        /// <summary>
        /// Example: if this slot holds 7 arrivals while every other slot is null, StranieriArrivati
        /// still reads what was last assigned to it, such as null on a new form, not 7.
        /// </summary>
        private int? nazione10arrivati;
        public int? Nazione10Arrivati
        {
            get { return nazione10arrivati; }
            set
            {
                nazione10arrivati = value;
                OnPropertyChanged(nameof(Nazione10Arrivati));
            }
        }
        private int? nazione10partiti;
        public int? Nazione10Partiti
        {
            get { return nazione10partiti; }
            set
            {
                nazione10partiti = value;
                OnPropertyChanged(nameof(Nazione10Partiti));
            }
        }
        /// <summary>
        /// Writing a name here does not shift later slots or fill gaps; slots 10 and 12 can be
        /// empty while slot 11 is set.
        /// </summary>
        private string nazione11;
        public string Nazione11
        {
            get { return nazione11; }
            set
            {
                nazione11 = value;
                OnPropertyChanged(nameof(Nazione11));
            }
        }
        private int? nazione11arrivati;
        public int? Nazione11Arrivati
        {
            get { return nazione11arrivati; }
            set
            {
                nazione11arrivati = value;
                OnPropertyChanged(nameof(Nazione11Arrivati));
            }
        }
        private int? nazione11partiti;
        public int? Nazione11Partiti
        {
            get { return nazione11partiti; }
            set
            {
                nazione11partiti = value;
                OnPropertyChanged(nameof(Nazione11Partiti));
            }
        }
        private string nazione12;
        public string Nazione12
        {
            get { return nazione12; }
            set
            {
                nazione12 = value;
                OnPropertyChanged(nameof(Nazione12));
            }
        }
        private int? nazione12arrivati;
        public int? Nazione12Arrivati
        {
            get { return nazione12arrivati; }
            set
            {
                nazione12arrivati = value;
                OnPropertyChanged(nameof(Nazione12Arrivati));
            }
        }
        /// <summary>
        /// Null and 0 stay distinct here: 0 is a recorded zero, while null is a cell never set or
        /// cleared.
        /// </summary>
        private int? nazione12partiti;
        public int? Nazione12Partiti
        {
            get { return nazione12partiti; }
            set
            {
                nazione12partiti = value;
                OnPropertyChanged(nameof(Nazione12Partiti));
            }
        }
        /// <summary>
        /// An empty or whitespace-only name is stored as is; the slot is not treated as unused
        /// unless callers check for that.
        /// </summary>
        private string nazione13;
        public string Nazione13
        {
            get { return nazione13; }
            set
            {
                nazione13 = value;
                OnPropertyChanged(nameof(Nazione13));
            }
        }
        private int? nazione13arrivati;
        public int? Nazione13Arrivati
        {
            get { return nazione13arrivati; }
            set
            {
                nazione13arrivati = value;
                OnPropertyChanged(nameof(Nazione13Arrivati));
            }
        }
        private int? nazione13partiti;
        public int? Nazione13Partiti
        {
            get { return nazione13partiti; }
            set
            {
                nazione13partiti = value;
                OnPropertyChanged(nameof(Nazione13Partiti));
            }
        }
        private string nazione14;
        public string Nazione14
        {
            get { return nazione14; }
            set
            {
                nazione14 = value;
                OnPropertyChanged(nameof(Nazione14));
            }
        }
        /// <summary>
        /// Each assignment notifies once, for this property only; filling the whole slot takes
        /// three assignments and raises three separate changes.
        /// </summary>
        private int? nazione14arrivati;
        public int? Nazione14Arrivati
        {
            get { return nazione14arrivati; }
            set
            {
                nazione14arrivati = value;
                OnPropertyChanged(nameof(Nazione14Arrivati));
            }
        }
        private int? nazione14partiti;
        public int? Nazione14Partiti
        {
            get { return nazione14partiti; }
            set
            {
                nazione14partiti = value;
                OnPropertyChanged(nameof(Nazione14Partiti));
            }
        }
        /// <summary>
        /// The layout from slot 01 to 25 is identical, so any change to the pattern has to be
        /// repeated in all 75 country setters to stay uniform.
        /// </summary>
        private string nazione15;
        public string Nazione15
        {
            get { return nazione15; }
            set
            {
                nazione15 = value;
                OnPropertyChanged(nameof(Nazione15));
            }
        }
        private int? nazione15arrivati;
        public int? Nazione15Arrivati
        {
            get { return nazione15arrivati; }
            set
            {
                nazione15arrivati = value;
                OnPropertyChanged(nameof(Nazione15Arrivati));
            }
        }
        private int? nazione15partiti;
        public int? Nazione15Partiti
        {
            get { return nazione15partiti; }
            set
            {
                nazione15partiti = value;
                OnPropertyChanged(nameof(Nazione15Partiti));
            }
        }
        private string nazione16;
        public string Nazione16
        {
            get { return nazione16; }
            set
            {
                nazione16 = value;
                OnPropertyChanged(nameof(Nazione16));
            }
        }
        private int? nazione16arrivati;
        public int? Nazione16Arrivati
        {
            get { return nazione16arrivati; }
            set
            {
                nazione16arrivati = value;
                OnPropertyChanged(nameof(Nazione16Arrivati));
            }
        }
        /// <summary>
        /// No ceiling ties this to Nazione16Arrivati; the two counts are compared nowhere in this
        /// class.
        /// </summary>
        private int? nazione16partiti;
        public int? Nazione16Partiti
        {
            get { return nazione16partiti; }
            set
            {
                nazione16partiti = value;
                OnPropertyChanged(nameof(Nazione16Partiti));
            }
        }
        /// <summary>
        /// Reassigning a name to a slot that already holds counts keeps those counts, so they then
        /// belong to the new name as far as readers can tell.
        /// </summary>
        private string nazione17;
        public string Nazione17
        {
            get { return nazione17; }
            set
            {
                nazione17 = value;
                OnPropertyChanged(nameof(Nazione17));
            }
        }
        private int? nazione17arrivati;
        public int? Nazione17Arrivati
        {
            get { return nazione17arrivati; }
            set
            {
                nazione17arrivati = value;
                OnPropertyChanged(nameof(Nazione17Arrivati));
            }
        }
        private int? nazione17partiti;
        public int? Nazione17Partiti
        {
            get { return nazione17partiti; }
            set
            {
                nazione17partiti = value;
                OnPropertyChanged(nameof(Nazione17Partiti));
            }
        }
        private string nazione18;
        public string Nazione18
        {
            get { return nazione18; }
            set
            {
                nazione18 = value;
                OnPropertyChanged(nameof(Nazione18));
            }
        }
        /// <summary>
        /// Stored as the caller's int? value; a value read from elsewhere is kept exactly as
        /// passed.
        /// </summary>
        private int? nazione18arrivati;
        public int? Nazione18Arrivati
        {
            get { return nazione18arrivati; }
            set
            {
                nazione18arrivati = value;
                OnPropertyChanged(nameof(Nazione18Arrivati));
            }
        }
        private int? nazione18partiti;
        public int? Nazione18Partiti
        {
            get { return nazione18partiti; }
            set
            {
                nazione18partiti = value;
                OnPropertyChanged(nameof(Nazione18Partiti));
            }
        }
        /// <summary>
        /// Nothing clears the country slots as a group; resetting the form means assigning null to
        /// each of the 75 properties or using a new instance.
        /// </summary>
        private string nazione19;
        public string Nazione19
        {
            get { return nazione19; }
            set
            {
                nazione19 = value;
                OnPropertyChanged(nameof(Nazione19));
            }
        }
        private int? nazione19arrivati;
        public int? Nazione19Arrivati
        {
            get { return nazione19arrivati; }
            set
            {
                nazione19arrivati = value;
                OnPropertyChanged(nameof(Nazione19Arrivati));
            }
        }
        private int? nazione19partiti;
        public int? Nazione19Partiti
        {
            get { return nazione19partiti; }
            set
            {
                nazione19partiti = value;
                OnPropertyChanged(nameof(Nazione19Partiti));
            }
        }
        private string nazione20;
        public string Nazione20
        {
            get { return nazione20; }
            set
            {
                nazione20 = value;
                OnPropertyChanged(nameof(Nazione20));
            }
        }
        private int? nazione20arrivati;
        public int? Nazione20Arrivati
        {
            get { return nazione20arrivati; }
            set
            {
                nazione20arrivati = value;
                OnPropertyChanged(nameof(Nazione20Arrivati));
            }
        }
        /// <summary>
        /// Like every departure slot, it is not added to StranieriPartiti.
        /// </summary>
        private int? nazione20partiti;
        public int? Nazione20Partiti
        {
            get { return nazione20partiti; }
            set
            {
                nazione20partiti = value;
                OnPropertyChanged(nameof(Nazione20Partiti));
            }
        }
        /// <summary>
        /// Slots past 20 behave exactly like the earlier ones; none are reserved or read
        /// differently.
        /// </summary>
        private string nazione21;
        public string Nazione21
        {
            get { return nazione21; }
            set
            {
                nazione21 = value;
                OnPropertyChanged(nameof(Nazione21));
            }
        }
        private int? nazione21arrivati;
        public int? Nazione21Arrivati
        {
            get { return nazione21arrivati; }
            set
            {
                nazione21arrivati = value;
                OnPropertyChanged(nameof(Nazione21Arrivati));
            }
        }
        private int? nazione21partiti;
        public int? Nazione21Partiti
        {
            get { return nazione21partiti; }
            set
            {
                nazione21partiti = value;
                OnPropertyChanged(nameof(Nazione21Partiti));
            }
        }
        private string nazione22;
        public string Nazione22
        {
            get { return nazione22; }
            set
            {
                nazione22 = value;
                OnPropertyChanged(nameof(Nazione22));
            }
        }
        /// <summary>
        /// Announced under Nazione22Arrivati only; neither the name nor the totals raise a change
        /// as a result.
        /// </summary>
        private int? nazione22arrivati;
        public int? Nazione22Arrivati
        {
            get { return nazione22arrivati; }
            set
            {
                nazione22arrivati = value;
                OnPropertyChanged(nameof(Nazione22Arrivati));
            }
        }
        private int? nazione22partiti;
        public int? Nazione22Partiti
        {
            get { return nazione22partiti; }
            set
            {
                nazione22partiti = value;
                OnPropertyChanged(nameof(Nazione22Partiti));
            }
        }
        /// <summary>
        /// No length limit is checked, so a long name is stored in full.
        /// </summary>
        private string nazione23;
        public string Nazione23
        {
            get { return nazione23; }
            set
            {
                nazione23 = value;
                OnPropertyChanged(nameof(Nazione23));
            }
        }
        private int? nazione23arrivati;
        public int? Nazione23Arrivati
        {
            get { return nazione23arrivati; }
            set
            {
                nazione23arrivati = value;
                OnPropertyChanged(nameof(Nazione23Arrivati));
            }
        }
        private int? nazione23partiti;
        public int? Nazione23Partiti
        {
            get { return nazione23partiti; }
            set
            {
                nazione23partiti = value;
                OnPropertyChanged(nameof(Nazione23Partiti));
            }
        }
        private string nazione24;
        public string Nazione24
        {
            get { return nazione24; }
            set
            {
                nazione24 = value;
                OnPropertyChanged(nameof(Nazione24));
            }
        }
        private int? nazione24arrivati;
        public int? Nazione24Arrivati
        {
            get { return nazione24arrivati; }
            set
            {
                nazione24arrivati = value;
                OnPropertyChanged(nameof(Nazione24Arrivati));
            }
        }
        /// <summary>
        /// Reads null until assigned, independent of whether Nazione24 has a name.
        /// </summary>
        private int? nazione24partiti;
        public int? Nazione24Partiti
        {
            get { return nazione24partiti; }
            set
            {
                nazione24partiti = value;
                OnPropertyChanged(nameof(Nazione24Partiti));
            }
        }
        /// <summary>
        /// The last country slot: there is no 26th, so a form with more than 25 distinct countries
        /// cannot hold them all in these properties.
        /// </summary>
        private string nazione25;
        public string Nazione25
        {
            get { return nazione25; }
            set
            {
                nazione25 = value;
                OnPropertyChanged(nameof(Nazione25));
            }
        }
        private int? nazione25arrivati;
        public int? Nazione25Arrivati
        {
            get { return nazione25arrivati; }
            set
            {
                nazione25arrivati = value;
                OnPropertyChanged(nameof(Nazione25Arrivati));
            }
        }
        /// <summary>
        /// Closes the country block; the section totals that follow are stored values, not results
        /// computed from these 75 properties.
        /// </summary>
        private int? nazione25partiti;
        public int? Nazione25Partiti
        {
            get { return nazione25partiti; }
            set
            {
                nazione25partiti = value;
                OnPropertyChanged(nameof(Nazione25Partiti));
            }
        }
        /// <summary>
        /// The foreign total is stored on bridator own, not summed from the 25 country slots. Changing a
        /// slot's count leaves this value untouched until it is assigned again.
        /// </summary>
        private int? stranieriarrivati;
        public int? StranieriArrivati
        {
            get { return stranieriarrivati; }
            set
            {
                stranieriarrivati = value;
                OnPropertyChanged(nameof(StranieriArrivati));
            }
        }
        /// <summary>
        /// Nullable like StranieriArrivati, unlike ItalianiArrivati and ItalianiPartiti, which are
        /// plain int and read 0 rather than null when never set.
        /// </summary>
        private int? stranieripartiti;
        public int? StranieriPartiti
        {
            get { return stranieripartiti; }
            set
            {
                // Not recomputed when a Nazione..Partiti slot changes; it keeps the last assigned
                // value.
                stranieripartiti = value;
                OnPropertyChanged(nameof(StranieriPartiti));
            }
        }
        /// <summary>
        /// Province slots mirror the country slots field for field: a name plus two nullable
        /// counts, 25 times, with no link to TipoItaliani.
        /// </summary>
        private string provincia01;
        public string Provincia01
        {
            get { return provincia01; }
            set
            {
                provincia01 = value;
                OnPropertyChanged(nameof(Provincia01));
            }
        }
        /// <summary>
        /// Setting this count leaves ItalianiArrivati unchanged and raises no change for it.
        /// </summary>
        private int? provincia01arrivati;
        public int? Provincia01Arrivati
        {
            get { return provincia01arrivati; }
            set
            {
                provincia01arrivati = value;
                OnPropertyChanged(nameof(Provincia01Arrivati));
            }
        }
        /// <summary>
        /// Null and zero stay distinct here as in the country slots.
        /// </summary>
        private int? provincia01partiti;
        public int? Provincia01Partiti
        {
            get { return provincia01partiti; }
            set
            {
                provincia01partiti = value;
                OnPropertyChanged(nameof(Provincia01Partiti));
            }
        }
        /// <summary>
        /// Duplicate province names across slots are accepted and kept apart.
        /// </summary>
        private string provincia02;
        public string Provincia02
        {
            get { return provincia02; }
            set
            {
                provincia02 = value;
                OnPropertyChanged(nameof(Provincia02));
            }
        }
        /// <summary>
        /// The count is stored as given, with no check against Provincia02's name being set.
        /// </summary>
        private int? provincia02arrivati;
        public int? Provincia02Arrivati
        {
            get { return provincia02arrivati; }
            set
            {
                provincia02arrivati = value;
                OnPropertyChanged(nameof(Provincia02Arrivati));
            }
        }
        private int? provincia02partiti;
        public int? Provincia02Partiti
        {
            get { return provincia02partiti; }
            set
            {
                provincia02partiti = value;
                OnPropertyChanged(nameof(Provincia02Partiti));
            }
        }
        /// <summary>
        /// Positional only; nothing orders provinces alphabetically or by count.
        /// </summary>
        private string provincia03;
        public string Provincia03
        {
            get { return provincia03; }
            set
            {
                provincia03 = value;
                OnPropertyChanged(nameof(Provincia03));
            }
        }
        private int? provincia03arrivati;
        public int? Provincia03Arrivati
        {
            get { return provincia03arrivati; }
            set
            {
                provincia03arrivati = value;
                OnPropertyChanged(nameof(Provincia03Arrivati));
            }
        }
        /// <summary>
        /// Can be set while Provincia03Arrivati is still null.
        /// </summary>
        private int? provincia03partiti;
        public int? Provincia03Partiti
        {
            get { return provincia03partiti; }
            set
            {
                provincia03partiti = value;
                OnPropertyChanged(nameof(Provincia03Partiti));
            }
        }
        /// <summary>
        /// Changing the name keeps this slot's counts as they were.
        /// </summary>
        private string provincia04;
        public string Provincia04
        {
            get { return provincia04; }
            set
            {
                provincia04 = value;
                OnPropertyChanged(nameof(Provincia04));
            }
        }
        private int? provincia04arrivati;
        public int? Provincia04Arrivati
        {
            get { return provincia04arrivati; }
            set
            {
                provincia04arrivati = value;
                OnPropertyChanged(nameof(Provincia04Arrivati));
            }
        }
        private int? provincia04partiti;
        public int? Provincia04Partiti
        {
            get { return provincia04partiti; }
            set
            {
                provincia04partiti = value;
                OnPropertyChanged(nameof(Provincia04Partiti));
            }
        }
        /// <summary>
        /// No link to ListaItaliani or ListaItalianiCompleta; filling a list sets no numbered slot.
        /// </summary>
        private string provincia05;
        public string Provincia05
        {
            get { return provincia05; }
            set
            {
                provincia05 = value;
                OnPropertyChanged(nameof(Provincia05));
            }
        }
        private int? provincia05arrivati;
        public int? Provincia05Arrivati
        {
            get { return provincia05arrivati; }
            set
            {
                provincia05arrivati = value;
                OnPropertyChanged(nameof(Provincia05Arrivati));
            }
        }
        private int? provincia05partiti;
        public int? Provincia05Partiti
        {
            get { return provincia05partiti; }
            set
            {
                provincia05partiti = value;
                OnPropertyChanged(nameof(Provincia05Partiti));
            }
        }
        private string provincia06;
        public string Provincia06
        {
            get { return provincia06; }
            set
            {
                provincia06 = value;
                OnPropertyChanged(nameof(Provincia06));
            }
        }
        /// <summary>
        /// Assigning null clears the cell and still raises a change.
        /// </summary>
        private int? provincia06arrivati;
        public int? Provincia06Arrivati
        {
            get { return provincia06arrivati; }
            set
            {
                provincia06arrivati = value;
                OnPropertyChanged(nameof(Provincia06Arrivati));
            }
        }
        private int? provincia06partiti;
        public int? Provincia06Partiti
        {
            get { return provincia06partiti; }
            set
            {
                provincia06partiti = value;
                OnPropertyChanged(nameof(Provincia06Partiti));
            }
        }
        /// <summary>
        /// Starts null, so an untouched slot returns null, not an empty string.
        /// </summary>
        private string provincia07;
        public string Provincia07
        {
            get { return provincia07; }
            set
            {
                provincia07 = value;
                OnPropertyChanged(nameof(Provincia07));
            }
        }
        private int? provincia07arrivati;
        public int? Provincia07Arrivati
        {
            get { return provincia07arrivati; }
            set
            {
                provincia07arrivati = value;
                OnPropertyChanged(nameof(Provincia07Arrivati));
            }
        }
        private int? provincia07partiti;
        public int? Provincia07Partiti
        {
            get { return provincia07partiti; }
            set
            {
                provincia07partiti = value;
                OnPropertyChanged(nameof(Provincia07Partiti));
            }
        }
        private string provincia08;
        public string Provincia08
        {
            get { return provincia08; }
            set
            {
                provincia08 = value;
                OnPropertyChanged(nameof(Provincia08));
            }
        }
        private int? provincia08arrivati;
        public int? Provincia08Arrivati
        {
            get { return provincia08arrivati; }
            set
            {
                provincia08arrivati = value;
                OnPropertyChanged(nameof(Provincia08Arrivati));
            }
        }
        /// <summary>
        /// Not added to ItalianiPartiti or to Partiti.
        /// </summary>
        private int? provincia08partiti;
        public int? Provincia08Partiti
        {
            get { return provincia08partiti; }
            set
            {
                provincia08partiti = value;
                OnPropertyChanged(nameof(Provincia08Partiti));
            }
        }
        /// <summary>
        /// Any text is accepted; whether it names a province is not checked here.
        /// </summary>
        private string provincia09;
        public string Provincia09
        {
            get { return provincia09; }
            set
            {
                provincia09 = value;
                OnPropertyChanged(nameof(Provincia09));
            }
        }
        private int? provincia09arrivati;
        public int? Provincia09Arrivati
        {
            get { return provincia09arrivati; }
            set
            {
                provincia09arrivati = value;
                OnPropertyChanged(nameof(Provincia09Arrivati));
            }
        }
        private int? provincia09partiti;
        public int? Provincia09Partiti
        {
            get { return provincia09partiti; }
            set
            {
                provincia09partiti = value;
                OnPropertyChanged(nameof(Provincia09Partiti));
            }
        }
        private string provincia10;
        public string Provincia10
        {
            get { return provincia10; }
            set
            {
                provincia10 = value;
                OnPropertyChanged(nameof(Provincia10));
            }
        }
        /// <summary>
        /// Example: Provincia10Arrivati set to 9 on a new form leaves ItalianiArrivati at 0 and
        /// Arrivati at 0.
        /// </summary>
        private int? provincia10arrivati;
        public int? Provincia10Arrivati
        {
            get { return provincia10arrivati; }
            set
            {
                provincia10arrivati = value;
                OnPropertyChanged(nameof(Provincia10Arrivati));
            }
        }
        private int? provincia10partiti;
        public int? Provincia10Partiti
        {
            get { return provincia10partiti; }
            set
            {
                provincia10partiti = value;
                OnPropertyChanged(nameof(Provincia10Partiti));
            }
        }
        /// <summary>
        /// Empty slots before this one are not filled or skipped over; slot 11 can hold data while
        /// slot 10 is blank.
        /// </summary>
        private string provincia11;
        public string Provincia11
        {
            get { return provincia11; }
            set
            {
                provincia11 = value;
                OnPropertyChanged(nameof(Provincia11));
            }
        }
        private int? provincia11arrivati;
        public int? Provincia11Arrivati
        {
            get { return provincia11arrivati; }
            set
            {
                provincia11arrivati = value;
                OnPropertyChanged(nameof(Provincia11Arrivati));
            }
        }
        private int? provincia11partiti;
        public int? Provincia11Partiti
        {
            get { return provincia11partiti; }
            set
            {
                provincia11partiti = value;
                OnPropertyChanged(nameof(Provincia11Partiti));
            }
        }
        private string provincia12;
        public string Provincia12
        {
            get { return provincia12; }
            set
            {
                provincia12 = value;
                OnPropertyChanged(nameof(Provincia12));
            }
        }
        private int? provincia12arrivati;
        public int? Provincia12Arrivati
        {
            get { return provincia12arrivati; }
            set
            {
                provincia12arrivati = value;
                OnPropertyChanged(nameof(Provincia12Arrivati));
            }
        }
        /// <summary>
        /// Stored independently of Provincia12Arrivati; neither bounds the other.
        /// </summary>
        private int? provincia12partiti;
        public int? Provincia12Partiti
        {
            get { return provincia12partiti; }
            set
            {
                provincia12partiti = value;
                OnPropertyChanged(nameof(Provincia12Partiti));
            }
        }
        /// <summary>
        /// Whitespace-only names are stored as they are.
        /// </summary>
        private string provincia13;
        public string Provincia13
        {
            get { return provincia13; }
            set
            {
                provincia13 = value;
                OnPropertyChanged(nameof(Provincia13));
            }
        }
        private int? provincia13arrivati;
        public int? Provincia13Arrivati
        {
            get { return provincia13arrivati; }
            set
            {
                provincia13arrivati = value;
                OnPropertyChanged(nameof(Provincia13Arrivati));
            }
        }
        private int? provincia13partiti;
        public int? Provincia13Partiti
        {
            get { return provincia13partiti; }
            set
            {
                provincia13partiti = value;
                OnPropertyChanged(nameof(Provincia13Partiti));
            }
        }
        private string provincia14;
        public string Provincia14
        {
            get { return provincia14; }
            set
            {
                provincia14 = value;
                OnPropertyChanged(nameof(Provincia14));
            }
        }
        /// <summary>
        /// One assignment raises one change, for this property alone.
        /// </summary>
        private int? provincia14arrivati;
        public int? Provincia14Arrivati
        {
            get { return provincia14arrivati; }
            set
            {
                provincia14arrivati = value;
                OnPropertyChanged(nameof(Provincia14Arrivati));
            }
        }
        private int? provincia14partiti;
        public int? Provincia14Partiti
        {
            get { return provincia14partiti; }
            set
            {
                provincia14partiti = value;
                OnPropertyChanged(nameof(Provincia14Partiti));
            }
        }
        /// <summary>
        /// Like the country block, all 75 province setters share one pattern, so a change to it has
        /// to be repeated in each.
        /// </summary>
        private string provincia15;
        public string Provincia15
        {
            get { return provincia15; }
            set
            {
                provincia15 = value;
                OnPropertyChanged(nameof(Provincia15));
            }
        }
        private int? provincia15arrivati;
        public int? Provincia15Arrivati
        {
            get { return provincia15arrivati; }
            set
            {
                provincia15arrivati = value;
                OnPropertyChanged(nameof(Provincia15Arrivati));
            }
        }
        private int? provincia15partiti;
        public int? Provincia15Partiti
        {
            get { return provincia15partiti; }
            set
            {
                provincia15partiti = value;
                OnPropertyChanged(nameof(Provincia15Partiti));
            }
        }
        private string provincia16;
        public string Provincia16
        {
            get { return provincia16; }
            set
            {
                provincia16 = value;
                OnPropertyChanged(nameof(Provincia16));
            }
        }
        private int? provincia16arrivati;
        public int? Provincia16Arrivati
        {
            get { return provincia16arrivati; }
            set
            {
                provincia16arrivati = value;
                OnPropertyChanged(nameof(Provincia16Arrivati));
            }
        }
        /// <summary>
        /// Reads null until set, whatever Provincia16 holds.
        /// </summary>
        private int? provincia16partiti;
        public int? Provincia16Partiti
        {
            get { return provincia16partiti; }
            set
            {
                provincia16partiti = value;
                OnPropertyChanged(nameof(Provincia16Partiti));
            }
        }
        /// <summary>
        /// Reusing a slot for another province keeps its old counts unless they are reassigned.
        /// </summary>
        private string provincia17;
        public string Provincia17
        {
            get { return provincia17; }
            set
            {
                provincia17 = value;
                OnPropertyChanged(nameof(Provincia17));
            }
        }
        private int? provincia17arrivati;
        public int? Provincia17Arrivati
        {
            get { return provincia17arrivati; }
            set
            {
                provincia17arrivati = value;
                OnPropertyChanged(nameof(Provincia17Arrivati));
            }
        }
        private int? provincia17partiti;
        public int? Provincia17Partiti
        {
            get { return provincia17partiti; }
            set
            {
                provincia17partiti = value;
                OnPropertyChanged(nameof(Provincia17Partiti));
            }
        }
        private string provincia18;
        public string Provincia18
        {
            get { return provincia18; }
            set
            {
                provincia18 = value;
                OnPropertyChanged(nameof(Provincia18));
            }
        }
        private int? provincia18arrivati;
        public int? Provincia18Arrivati
        {
            get { return provincia18arrivati; }
            set
            {
                provincia18arrivati = value;
                OnPropertyChanged(nameof(Provincia18Arrivati));
            }
        }
        private int? provincia18partiti;
        public int? Provincia18Partiti
        {
            get { return provincia18partiti; }
            set
            {
                provincia18partiti = value;
                OnPropertyChanged(nameof(Provincia18Partiti));
            }
        }
        /// <summary>
        /// Resetting the province block means assigning null to each of its 75 properties or
        /// starting from a new instance.
        /// </summary>
        private string provincia19;
        public string Provincia19
        {
            get { return provincia19; }
            set
            {
                provincia19 = value;
                OnPropertyChanged(nameof(Provincia19));
            }
        }
        private int? provincia19arrivati;
        public int? Provincia19Arrivati
        {
            get { return provincia19arrivati; }
            set
            {
                provincia19arrivati = value;
                OnPropertyChanged(nameof(Provincia19Arrivati));
            }
        }
        private int? provincia19partiti;
        public int? Provincia19Partiti
        {
            get { return provincia19partiti; }
            set
            {
                provincia19partiti = value;
                OnPropertyChanged(nameof(Provincia19Partiti));
            }
        }
        private string provincia20;
        public string Provincia20
        {
            get { return provincia20; }
            set
            {
                provincia20 = value;
                OnPropertyChanged(nameof(Provincia20));
            }
        }
        private int? provincia20arrivati;
        public int? Provincia20Arrivati
        {
            get { return provincia20arrivati; }
            set
            {
                provincia20arrivati = value;
                OnPropertyChanged(nameof(Provincia20Arrivati));
            }
        }
        /// <summary>
        /// Not compared with any arrival count or total.
        /// </summary>
        private int? provincia20partiti;
        public int? Provincia20Partiti
        {
            get { return provincia20partiti; }
            set
            {
                provincia20partiti = value;
                OnPropertyChanged(nameof(Provincia20Partiti));
            }
        }
        /// <summary>
        /// Slots above 20 are read and written exactly like the earlier ones.
        /// </summary>
        private string provincia21;
        public string Provincia21
        {
            get { return provincia21; }
            set
            {
                provincia21 = value;
                OnPropertyChanged(nameof(Provincia21));
            }
        }
        private int? provincia21arrivati;
        public int? Provincia21Arrivati
        {
            get { return provincia21arrivati; }
            set
            {
                provincia21arrivati = value;
                OnPropertyChanged(nameof(Provincia21Arrivati));
            }
        }
        private int? provincia21partiti;
        public int? Provincia21Partiti
        {
            get { return provincia21partiti; }
            set
            {
                provincia21partiti = value;
                OnPropertyChanged(nameof(Provincia21Partiti));
            }
        }
        private string provincia22;
        public string Provincia22
        {
            get { return provincia22; }
            set
            {
                provincia22 = value;
                OnPropertyChanged(nameof(Provincia22));
            }
        }
        /// <summary>
        /// Raises a change for Provincia22Arrivati only.
        /// </summary>
        private int? provincia22arrivati;
        public int? Provincia22Arrivati
        {
            get { return provincia22arrivati; }
            set
            {
                provincia22arrivati = value;
                OnPropertyChanged(nameof(Provincia22Arrivati));
            }
        }
        private int? provincia22partiti;
        public int? Provincia22Partiti
        {
            get { return provincia22partiti; }
            set
            {
                provincia22partiti = value;
                OnPropertyChanged(nameof(Provincia22Partiti));
            }
        }
        /// <summary>
        /// No length or format check applies to the name.
        /// </summary>
        private string provincia23;
        public string Provincia23
        {
            get { return provincia23; }
            set
            {
                provincia23 = value;
                OnPropertyChanged(nameof(Provincia23));
            }
        }
        private int? provincia23arrivati;
        public int? Provincia23Arrivati
        {
            get { return provincia23arrivati; }
            set
            {
                provincia23arrivati = value;
                OnPropertyChanged(nameof(Provincia23Arrivati));
            }
        }
        private int? provincia23partiti;
        public int? Provincia23Partiti
        {
            get { return provincia23partiti; }
            set
            {
                provincia23partiti = value;
                OnPropertyChanged(nameof(Provincia23Partiti));
            }
        }
        private string provincia24;
        public string Provincia24
        {
            get { return provincia24; }
            set
            {
                provincia24 = value;
                OnPropertyChanged(nameof(Provincia24));
            }
        }
        private int? provincia24arrivati;
        public int? Provincia24Arrivati
        {
            get { return provincia24arrivati; }
            set
            {
                provincia24arrivati = value;
                OnPropertyChanged(nameof(Provincia24Arrivati));
            }
        }
        /// <summary>
        /// Nullable like every province count, so an empty cell reads null.
        /// </summary>
        private int? provincia24partiti;
        public int? Provincia24Partiti
        {
            get { return provincia24partiti; }
            set
            {
                provincia24partiti = value;
                OnPropertyChanged(nameof(Provincia24Partiti));
            }
        }
        /// <summary>
        /// The last province slot: a form listing more than 25 provinces cannot hold them all in
        /// these properties.
        /// </summary>
        private string provincia25;
        public string Provincia25
        {
            get { return provincia25; }
            set
            {
                provincia25 = value;
                OnPropertyChanged(nameof(Provincia25));
            }
        }
        private int? provincia25arrivati;
        public int? Provincia25Arrivati
        {
            get { return provincia25arrivati; }
            set
            {
                provincia25arrivati = value;
                OnPropertyChanged(nameof(Provincia25Arrivati));
            }
        }
        /// <summary>
        /// Closes the province block; the Italian totals that follow are assigned values, not sums
        /// of these slots.
        /// </summary>
        private int? provincia25partiti;
        public int? Provincia25Partiti
        {
            get { return provincia25partiti; }
            set
            {
                provincia25partiti = value;
                OnPropertyChanged(nameof(Provincia25Partiti));
            }
        }
        /// <summary>
        /// Plain int, so it reads 0 before any assignment and cannot hold null, unlike the nullable
        /// province counts beside it.
        /// </summary>
        private int italianiarrivati;
        /// <summary>
        /// Stored on bridator own and not summed from Provincia01Arrivati to Provincia25Arrivati.
        /// Changing a slot does not change this total.
        /// </summary>
        public int ItalianiArrivati
        {
            get { return italianiarrivati; }
            set
            {
                // Example: with Provincia01Arrivati 4 and Provincia02Arrivati 6, this still reads
                // 0 on a new form until a caller assigns 10.
                italianiarrivati = value;
                OnPropertyChanged(nameof(ItalianiArrivati));
            }
        }

        /// <summary>
        /// Same default of 0 and same lack of null as italianiarrivati.
        /// </summary>
        private int italianipartiti;
        /// <summary>
        /// Stored on bridator own, like ItalianiArrivati. It is not derived from the province departure
        /// slots.
        /// </summary>
        public int ItalianiPartiti
        {
            get { return italianipartiti; }
            set
            {
                // Raises a change for ItalianiPartiti only; no other total or slot is notified.
                italianipartiti = value;
                OnPropertyChanged(nameof(ItalianiPartiti));
            }
        }
    }
}
