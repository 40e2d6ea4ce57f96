/*
 * Reads and writes resource types, the links between types and their characteristics, services,
 * hotel contracts and areas. Each call opens its own LibreriaDBContext and copies database rows
 * into model objects, either field by field or with GestioneDB.CopiaProprieta. Characteristics
 * loaded by CaricaCaratteristiche are kept in a field, and CaricaTRC reads that field to fill in
 * descriptions, so characteristics must be loaded before type-characteristic links. Areas and
 * area-per-type assignments are not stored in the context tables; they go through TabellaParametri
 * under the "AREA" and "AREARIS" keys.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using TipologieRisorse.Model;

namespace TipologieRisorse.DataAccess
{
    public class TipologieRisorseProvider
    {
        /// <summary>
        /// Holds the characteristics from the last CaricaCaratteristiche call. CaricaTRC uses it
        /// only as a lookup table from characteristic Id to description.
        /// </summary>
        ObservableCollection<Caratteristicherisorse> LCaratteristicheRisorse = new ObservableCollection<Caratteristicherisorse>();
        public TipologieRisorseProvider()
        {

        
        }

        #region Metodi Privati

        /// <summary>
        /// Only articles whose htlTipoServizio is "A" count as services. Id, Codice and Descrizione
        /// are copied by hand, and other article fields are ignored.
        /// </summary>
        private ObservableCollection<Servizi> CaricaServizi()
        {
            ObservableCollection<Servizi> LServizi = new ObservableCollection<Servizi>();

            Servizi tservizi;
            using (LibreriaDBContext ldbc = new LibreriaDBContext())

            {
                foreach (var record in ldbc.articoli.Where<Libreria.Model.articoli>(z => z.htlTipoServizio == "A"))
                {
                    tservizi = new Servizi();

                    tservizi.Id = record.Id;
                    tservizi.Codice = record.Codice;
                    tservizi.Descrizione = record.Descrizione;

                    LServizi.Add(tservizi);
                }
            }
            return LServizi;
        }

        /// <summary>
        /// Loads every hotel contract row without filtering or sorting, so the order is whatever
        /// the database returns.
        /// </summary>
        private ObservableCollection<CTRHotel> CaricaCtrHotel()
        {
            ObservableCollection<CTRHotel> LCtrHotel = new ObservableCollection<CTRHotel>();

            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                foreach (var record in ldbc.ctrhotel)
                {
                    CTRHotel Lhotel = new CTRHotel();
                    GestioneDB.CopiaProprieta(record, Lhotel);
                    LCtrHotel.Add(Lhotel);
                }
            }
            return LCtrHotel;


        }

        private ObservableCollection<Tipologierisorse> CaricaTR()
        {
            ObservableCollection<Tipologierisorse> LTipologierisorse = new ObservableCollection<Tipologierisorse>();

            Tipologierisorse TTipologieRisorse;
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                // Rows are sorted by Tipo, then by Ordine within a Tipo, then by Codice. For
                // example, two rows with the same Tipo and Ordine 1 are listed by ascending
                // Codice.
                foreach (var record in ldbc.tipologierisorse.OrderBy(z => z.Tipo).ThenBy(z => z.Ordine).ThenBy(z => z.Codice))
                {
                    TTipologieRisorse = new Tipologierisorse();
                    GestioneDB.CopiaProprieta(record, TTipologieRisorse);
                    LTipologierisorse.Add(TTipologieRisorse);
                }
            }
            return LTipologierisorse;
        }

        private ObservableCollection<Caratteristicherisorse> CaricaCaratteristiche()
        {
            // A new collection is assigned instead of clearing the old one, so a list already
            // handed to a caller is not changed by a reload.
            LCaratteristicheRisorse = new ObservableCollection<Caratteristicherisorse>();

            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                foreach (var record in ldbc.caratteristicherisorse)
                {
                    Caratteristicherisorse tr = new Caratteristicherisorse();
                    GestioneDB.CopiaProprieta(record, tr);
                    LCaratteristicheRisorse.Add(tr);
                }
            }

            return LCaratteristicheRisorse;
        }

        /// <summary>
        /// Returns the links for one resource type, identified by idtr. An idtr with no links gives
        /// an empty collection.
        /// </summary>
        private ObservableCollection<Tipologierisorsecaratteristiche> CaricaTRC(int idtr)
        {
            ObservableCollection<Tipologierisorsecaratteristiche> LTipologieRisorseC = new ObservableCollection<Tipologierisorsecaratteristiche>();
            Tipologierisorsecaratteristiche TTipologierisorsecaratteristiche;
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                foreach (var record in ldbc.tipologierisorsecaratteristiche.Where(z => z.IdTipologiaRisorsa == idtr))
                {
                    TTipologierisorsecaratteristiche = new Tipologierisorsecaratteristiche();
                    TTipologierisorsecaratteristiche.Id = record.Id;
                    TTipologierisorsecaratteristiche.IdCaratteristicaRisorsa = record.IdCaratteristicaRisorsa;
                    // The description is looked up in the cached characteristics by
                    // IdCaratteristicaRisorsa, which is why CaricaCaratteristiche has to run
                    // before this method.
                    TTipologierisorsecaratteristiche.DescrCaratteristicaRisorsa = LCaratteristicheRisorse.FirstOrDefault(z => z.Id == record.IdCaratteristicaRisorsa).Descrizione;
                    TTipologierisorsecaratteristiche.IdTipologiaRisorsa = record.IdTipologiaRisorsa;
                    LTipologieRisorseC.Add(TTipologierisorsecaratteristiche);
                }
            }


            return LTipologieRisorseC;
        }

        #endregion

        #region Metodi Pubblici


        /// <summary>
        /// The public Get methods pass straight through to the private loaders. Each call reads
        /// from the database again and returns a new collection.
        /// </summary>
        public ObservableCollection<Servizi> GetCaricaServizi()
        {
            return CaricaServizi();
        }
        public ObservableCollection<CTRHotel> GetCaricaLH()
        {
            return CaricaCtrHotel();
        }
        public ObservableCollection<Tipologierisorse> GetCaricaTR()
        {
            return CaricaTR();
        }
        public ObservableCollection<Caratteristicherisorse> GetCaricaCaratteristiche()
        {
            return CaricaCaratteristiche();
        }
        public ObservableCollection<Tipologierisorsecaratteristiche> GetCaricaTRC(int idtr)
        {
            return CaricaTRC(idtr);
        }

        /// <summary>
        /// Inserts or updates a resource type. If no row has the model's Id, for example a new item
        /// whose Id was never assigned, a new row is added and then filled.
        /// </summary>
        public void AggiornaTR(Tipologierisorse TTipologierisorse)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                var record = ldbc.tipologierisorse.FirstOrDefault(z => z.Id == TTipologierisorse.Id);
                if (record == null)
                {
                    record = new Libreria.Model.tipologierisorse();
                    ldbc.tipologierisorse.Add(record);
                }

                // The model's properties are copied onto the tracked row, and SaveChanges then
                // writes either an INSERT or an UPDATE.
                GestioneDB.CopiaProprieta(TTipologierisorse, record);
                ldbc.SaveChanges();
                // The key is copied back after saving so a newly added item carries bridator database
                // Id for later updates and deletes.
                TTipologierisorse.Id = record.Id;


            }
        }

        public void CancellaTR(Tipologierisorse TTipologierisorse)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                // The link rows for the type are marked for removal in the same context as the
                // type row, so one SaveChanges deletes them all together.
                var record = ldbc.tipologierisorsecaratteristiche.Where(z => z.IdTipologiaRisorsa == TTipologierisorse.Id);
                foreach (var r in record)
                    ldbc.Remove(r);

                var record1 = ldbc.tipologierisorse.FirstOrDefault(z => z.Id == TTipologierisorse.Id);
                // SaveChanges runs only inside this branch. If the type row is not found, the link
                // removals marked above are not persisted.
                if (record1 != null)
                {
                    ldbc.Remove(record1);
                    ldbc.SaveChanges();
                }

            }
        }

        /// <summary>
        /// Inserts or updates a link. Only the two foreign Ids are stored;
        /// DescrCaratteristicaRisorsa exists only on the model.
        /// </summary>
        public void AggiornaTRC(Tipologierisorsecaratteristiche TTipologierisorsecaratteristiche)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                var record = ldbc.tipologierisorsecaratteristiche.FirstOrDefault(z => z.Id == TTipologierisorsecaratteristiche.Id);
                if (record == null)
                {
                    record = new Libreria.Model.tipologierisorsecaratteristiche();
                    ldbc.tipologierisorsecaratteristiche.Add(record);
                }
                record.IdTipologiaRisorsa = TTipologierisorsecaratteristiche.IdTipologiaRisorsa;
                record.IdCaratteristicaRisorsa = TTipologierisorsecaratteristiche.IdCaratteristicaRisorsa;
                ldbc.SaveChanges();
                // Copying the generated Id back lets a later CancellaTRC on the same model object
                // find the new row.
                TTipologierisorsecaratteristiche.Id = record.Id;


            }
        }

        public void CancellaTRC(Tipologierisorsecaratteristiche TTipologierisorsecaratteristiche)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                // If no row has this Id, nothing is removed and nothing is saved.
                var record = ldbc.tipologierisorsecaratteristiche.FirstOrDefault(z => z.Id == TTipologierisorsecaratteristiche.Id);
                if (record != null)
                {
                    ldbc.Remove(record);
                    ldbc.SaveChanges();
                }

            }
        }

        /// <summary>
        /// The list is built from the property names of System.Windows.Media.Brushes, not from the
        /// database.
        /// </summary>
        internal ObservableCollection<Tabelle> GetColori()
        {
            ObservableCollection<Tabelle> LColori = new ObservableCollection<Tabelle>();
            // Each public static property of Brushes is a named colour, so bridator property name
            // serves as the colour description.
            foreach (PropertyInfo pInfo in typeof(System.Windows.Media.Brushes).GetProperties())
                LColori.Add(new Tabelle { Descrizione = pInfo.Name });

            // An empty entry is placed at index 0, ahead of the colour names. GetAree inserts the
            // same kind of entry.
            LColori.Insert(0, new Tabelle());

            return LColori;
        }

        /// <summary>
        /// Merges one resource type into another. Every reference to idelementodaaccorpare is moved
        /// to idelementonuovo, and then the old type row is deleted.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                // First throws if the source type does not exist. That happens before any
                // reference is reassigned, so nothing is changed in that case.
                var record = ldbc.tipologierisorse.First(x => x.Id == idelementodaaccorpare);
                // The same reassignment is repeated for resources, booking types, hotel contract
                // types, dated and historical contract prices, contract changes, customer records
                // and characteristic links.
                foreach (var r in ldbc.risorse.Where(risorse => risorse.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.prenotazionitipologie.Where(prenotazionitipologie => prenotazionitipologie.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.ctrhoteltipologie.Where(ctrhoteltipologie => ctrhoteltipologie.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.ctrhotelprezzidata.Where(ctrhotelprezzidata => ctrhotelprezzidata.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.ctrhotelstoricoprezzi.Where(ctrhotelstoricoprezzi => ctrhotelstoricoprezzi.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.ctrhotelmodifiche.Where(ctrhotelmodifiche => ctrhotelmodifiche.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.anagrafica.Where(anagrafica => anagrafica.IdTipologieRisorse == idelementodaaccorpare))
                    r.IdTipologieRisorse = idelementonuovo;
                foreach (var r in ldbc.tipologierisorsecaratteristiche.Where(tipologierisorsecaratteristiche => tipologierisorsecaratteristiche.IdTipologiaRisorsa == idelementodaaccorpare))
                    r.IdTipologiaRisorsa = idelementonuovo;

                // The reassignments are saved before the old row is removed, so the delete is
                // issued only after no saved row points at it.
                ldbc.SaveChanges();
                ldbc.Remove(record);
                ldbc.SaveChanges();
            }
        }

        public ObservableCollection<Tabelle> GetAree()
        {

            // Areas are read from the parameter table under the "AREA" key, with an empty entry
            // placed at the top.
            ObservableCollection<Tabelle> LTabelle = TabellaParametri.LetturaTabella<Tabelle>("AREA", new Tabelle());
            LTabelle.Insert(0, new Tabelle());
            return LTabelle;
        }

        public void AggiornaArea(Tabelle area)
        {
            TabellaParametri.AggiornaTabella(area, "AREA");
        }

        private ObservableCollection<Tabelle> getAreeRisorse()
        {
            return TabellaParametri.LetturaTabella<Tabelle>("AREARIS", new Tabelle());
        }

        /// <summary>
        /// Deletes every area assignment whose Codice equals codicetipol, so any duplicates for one
        /// code are removed as well.
        /// </summary>
        private void cancellaAreaRisorse(string codicetipol)
        {

            var tabelle = getAreeRisorse();
            foreach (var r in tabelle.Where(x => x.Codice == codicetipol))
            {
                TabellaParametri.CancellaTabella(r.Id);
            }
        }

        public void AggiornaAreaRisorsa(Tabelle arearisorsa)
        {
            // Saving works as a replace: all existing entries for the code are deleted first, so
            // at most this one entry remains for it afterwards.
            cancellaAreaRisorse(arearisorsa.Codice);

            // With a null or empty Codice nothing is written. For an empty code, the call above
            // has already removed any entries stored with an empty code.
            if (!string.IsNullOrEmpty(arearisorsa.Codice))
                TabellaParametri.AggiornaTabella(arearisorsa, "AREARIS");

        }

        public Tabelle GetAreaRisorsa(string codicetipologia)
        {
            var tabelle = getAreeRisorse();
            // Returns null when the type has no area assignment.
            return tabelle.FirstOrDefault(x => x.Codice == codicetipologia);

        }

        #endregion

        /// <summary>
        /// Updates only DescrizioneDettagliata on the stored row and leaves every other column as
        /// it is. First throws if the row's Id does not exist.
        /// </summary>
        internal void AggiornaDescrizioneDettagliata(Tipologierisorse tRCorrente)
        {
            using (LibreriaDBContext ldbc = new LibreriaDBContext())
            {
                var record = ldbc.tipologierisorse.First(x => x.Id == tRCorrente.Id);
                record.DescrizioneDettagliata = tRCorrente.DescrizioneDettagliata;
                ldbc.SaveChanges();
            }
        }
    }
}
