/*
 * Reads and writes the hotel contract data held by LibreriaDBContext: contracts, their reference
 * codes, seasons, dates and room-type prices, plus lookup lists for discounts, charges and
 * departments. Each public method opens its own context and disposes it on return, so no tracked
 * state is shared between calls. Updates follow one pattern: look the row up by the model's Id,
 * add a new entity when none matches, fill it from the model, save, then write the database Id
 * back into the model. Deletes walk down the hierarchy from contract to reference code, season,
 * and then season children and prices, through CancellaRiferimento and CancellaStagione, marking
 * rows in a single context before one final save.
 */
using CtrHotel.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main.Converter;
using Main.DataAccess;
using Main.Model;
using Main.Resources;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using Reparti = CtrHotel.Model.Reparti;
using static CtrHotel.Main.Converter.CtrHotelConverter;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        #region ScontiSupplementi

        /// <summary>
        /// Returns the discount and surcharge list from CaricaScontiSupplementi unchanged, with no
        /// filtering.
        /// </summary>
        public ObservableCollection<Scontisupplementi> GetCaricaScontiSupplementi()
        {
            return CaricaScontiSupplementi();
        }

        #endregion ScontiSupplementi

        #region CtrHotelSconti

        /// <summary>
        /// The id selects the rows for one contract reference and is passed through unchanged.
        /// </summary>
        public ObservableCollection<Ctrhotelsconti> GetCaricaCtrHotelSconti(int idctrhotelriferimento)
        {
            return CaricaCtrHotelSconti(idctrhotelriferimento);
        }

        #endregion CtrHotelSconti

        #region CtrHotelAddebiti

        public ObservableCollection<Ctrhoteladdebiti> GetCaricaCtrHotelAddebiti(int idctrhotelriferimento)
        {
            return CaricaCtrHotelAddebiti(idctrhotelriferimento);
        }

        #endregion CtrHotelAddebiti

        #region CtrHotelTipiReparto

        public ObservableCollection<Reparti> GetCaricaReparti()
        {
            return CaricaReparti();
        }

        #endregion CtrHotelTipiReparto

        #region CtrHotel

        /// <summary>
        /// Insert-or-update keyed on TCtrhotel.Id: an Id of 0, or one with no matching row, makes
        /// the lookup return null and adds a new row.
        /// </summary>
        public void AggiornaCtrHotel(Ctrhotel TCtrhotel)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotel.FirstOrDefault(z => z.Id == TCtrhotel.Id);

            if (record == null)
            {
                record = new ctrhotel();
                DNROC.ctrhotel.Add(record);
            }

            // Model and entity go to GestioneDB.CopiaProprieta first, so the explicit assignments
            // below override what it sets on the entity.
            GestioneDB.CopiaProprieta(TCtrhotel, record);

            // Colore is stored as its Descrizione text; when the model has no colour, the entity
            // keeps whatever the previous step left.
            if (TCtrhotel.Colore is not null) { record.Colore = TCtrhotel.Colore.Descrizione; }

            DNROC.SaveChanges();

            // For a new row this is the key assigned by SaveChanges, so a second save of the same
            // model finds the row and updates it instead of inserting a duplicate.
            TCtrhotel.Id = record.Id;
        }

        /// <summary>
        /// Removes the contract with all bridator reference codes and, through them, seasons, discounts,
        /// charges, dates, room types and prices. Everything is only marked in the context and
        /// written by the single SaveChanges at the end. An unknown Id does nothing.
        /// </summary>
        public void CancellaLCtrHotel(Ctrhotel TCtrhotel)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotel.FirstOrDefault(z => z.Id == TCtrhotel.Id);
            if (record != null)
            {
                // The reference codes are materialised with ToList before the loop, so no open
                // query is enumerated while the nested deletes run further queries and Remove
                // calls.
                IList<ctrhotelriferimenti> listariferimenti = DNROC.ctrhotelriferimenti.Where(z => z.IdCtrHotel == record.Id).ToList();
                foreach (var recordriferimenti in listariferimenti)
                {
                    // The seasons under each reference code are marked first, then the reference
                    // row itself.
                    CancellaRiferimento(DNROC, recordriferimenti);
                    DNROC.ctrhotelriferimenti.Remove(recordriferimenti);
                }

                DNROC.ctrhotel.Remove(record);
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Marks every season of one reference code, and each season's children, for deletion
        /// without saving. The caller owns the context and must call SaveChanges.
        /// </summary>
        private void CancellaRiferimento(LibreriaDBContext DNROC, ctrhotelriferimenti recordriferimenti)
        {
            IList<ctrhotelstagioni> listastagioni = DNROC.ctrhotelstagioni.Where(z => z.IdCtrHotelRiferimenti == recordriferimenti.Id).ToList();
            foreach (var recordstagione in listastagioni)
            {
                CancellaStagione(DNROC, recordstagione);
                DNROC.ctrhotelstagioni.Remove(recordstagione);
            }
        }

        /// <summary>
        /// Marks a season's discounts, charges, dates and room types for deletion. Each room type's
        /// price rows are removed before the room type itself. The season row is left for the
        /// caller to remove.
        /// </summary>
        private void CancellaStagione(LibreriaDBContext DNROC, ctrhotelstagioni recordstagione)
        {
            IList<ctrhotelsconti> listasconti = DNROC.ctrhotelsconti.Where(z => z.IdCtrHotelStagioni == recordstagione.Id).ToList();
            foreach (var itemsconti in listasconti) { DNROC.ctrhotelsconti.Remove(itemsconti); }

            IList<ctrhoteladdebiti> listaaddebiti = DNROC.ctrhoteladdebiti.Where(z => z.IdCtrHotelStagioni == recordstagione.Id).ToList();
            foreach (var itemsaddebiti in listaaddebiti) { DNROC.ctrhoteladdebiti.Remove(itemsaddebiti); }

            IList<ctrhoteldate> listadate = DNROC.ctrhoteldate.Where(z => z.IdCtrHotelStagioni == recordstagione.Id).ToList();
            foreach (var itemsdate in listadate) { DNROC.ctrhoteldate.Remove(itemsdate); }

            //Tipologie
            IList<ctrhoteltipologie> listatipologie = DNROC.ctrhoteltipologie.Where(z => z.IdCtrHotelStagioni == recordstagione.Id).ToList();
            foreach (ctrhoteltipologie recordtipologie in listatipologie)
            {
                //Listino prezzi
                IList<ctrhotelprezzi> listaprezzi = DNROC.ctrhotelprezzi.Where(z => z.IdCtrHotelTipologie == recordtipologie.Id).ToList();
                foreach (var itemprezzo in listaprezzi) { DNROC.ctrhotelprezzi.Remove(itemprezzo); }

                DNROC.ctrhoteltipologie.Remove(recordtipologie);
            }
        }

        #endregion CtrHotel

        #region CtrHotelRiferimenti

        /// <summary>
        /// True when the same contract already has a row with this Riferimento. The Id is not
        /// compared, so a row being edited matches itself.
        /// </summary>
        public bool EsisteCtrHotelRiferimenti(Ctrhotelriferimenti TCtrhotelriferimenti)
        {
            bool TRitorno = false;

            using var DNROC = new LibreriaDBContext();

            ctrhotelriferimenti? record = DNROC.ctrhotelriferimenti.FirstOrDefault(z => z.IdCtrHotel == TCtrhotelriferimenti.IdCtrHotel && z.Riferimento == TCtrhotelriferimenti.Riferimento);
            if (record != null) { TRitorno = true; }

            return TRitorno;
        }

        public void AggiornaCtrHotelRiferimenti(Ctrhotelriferimenti TCtrhotelriferimenti)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotelriferimenti.FirstOrDefault(z => z.Id == TCtrhotelriferimenti.Id);

            if (record == null)
            {
                record = new ctrhotelriferimenti();
                DNROC.ctrhotelriferimenti.Add(record);
            }

            GestioneDB.CopiaProprieta(TCtrhotelriferimenti, record);

            // When GiornoArrivo has a value it is written as a byte, replacing what CopiaProprieta
            // set; when it is null the copied value stays.
            if (TCtrhotelriferimenti.GiornoArrivo != null) { record.GiornoArrivo = (byte)TCtrhotelriferimenti.GiornoArrivo; };

            DNROC.SaveChanges();

            // Writes back the generated key, as in AggiornaCtrHotel, so repeat saves become
            // updates.
            TCtrhotelriferimenti.Id = record.Id;
        }

        /// <summary>
        /// Deletes one reference code with bridator seasons and their children in a single save.
        /// </summary>
        public void CancellaCtrHotelRiferimenti(Ctrhotelriferimenti TCtrhotelriferimenti)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotelriferimenti.FirstOrDefault(z => z.Id == TCtrhotelriferimenti.Id);
            if (record != null)
            {
                CancellaRiferimento(DNROC, record);
                DNROC.ctrhotelriferimenti.Remove(record);
                DNROC.SaveChanges();
            }
        }

        #endregion CtrHotelRiferimenti

        #region CtrHotelStagioni

        /// <summary>
        /// Same insert-or-update pattern, with no fields set beyond those handled by
        /// CopiaProprieta.
        /// </summary>
        public void AggiornaCtrHotelStagioni(Ctrhotelstagioni TCtrhotelstagioni)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotelstagioni.FirstOrDefault(z => z.Id == TCtrhotelstagioni.Id);

            if (record == null)
            {
                record = new ctrhotelstagioni();
                DNROC.ctrhotelstagioni.Add(record);
            }

            GestioneDB.CopiaProprieta(TCtrhotelstagioni, record);

            DNROC.SaveChanges();

            TCtrhotelstagioni.Id = record.Id;
        }

        /// <summary>
        /// Deletes one season with bridator discounts, charges, dates, room types and prices in a single
        /// save.
        /// </summary>
        public void CancellaCtrHotelStagioni(Ctrhotelstagioni TCtrhotelstagioni)
        {
            using var DNROC = new LibreriaDBContext();

            var record = DNROC.ctrhotelstagioni.FirstOrDefault(z => z.Id == TCtrhotelstagioni.Id);
            if (record != null)
            {
                CancellaStagione(DNROC, record);
                DNROC.ctrhotelstagioni.Remove(record);
                DNROC.SaveChanges();
            }
        }

        #endregion CtrHotelStagioni

        #region CtrHotelDate

        public void AggiornaCtrHotelDate(Ctrhoteldate TCtrhoteldate)
        {
            // Delegates to the generic AggiornaRecord, passing a predicate that matches the date
            // row by Id.
            AggiornaRecord<ctrhoteldate, Ctrhoteldate>(TCtrhoteldate, z => (z.Id == TCtrhoteldate.Id));
        }

        public void CancellaCtrHotelDate(Ctrhoteldate TCtrhoteldate)
        {
            // Delegates to the generic CancellaRecord, with the same Id predicate as the update.
            CancellaRecord<ctrhoteldate>(z => (z.Id == TCtrhoteldate.Id));
        }

        #endregion CtrHotelDate

        #region CtrHotelTipologiePrezzi

        /// <summary>
        /// A price row belongs to a room-type row, which is identified by the pair of season and
        /// resource type, not by an Id. The room type is found or created first, then the price is
        /// found by IdCtrHotelPrezzi or created.
        /// </summary>
        public void AggiornaCtrHotelTipologiePrezzi(Ctrhoteltipologieprezzi TCtrhoteltipologieprezzi)
        {
            using var DNROC = new LibreriaDBContext();

            ctrhoteltipologie? recordtipologie = DNROC.ctrhoteltipologie.FirstOrDefault(z => z.IdCtrHotelStagioni == TCtrhoteltipologieprezzi.IdCtrHotelStagioni && z.IdTipologieRisorse == TCtrhoteltipologieprezzi.IdTipologieRisorse);
            if (recordtipologie == null)
            {
                recordtipologie = new ctrhoteltipologie();
                DNROC.ctrhoteltipologie.Add(recordtipologie);
                recordtipologie.IdCtrHotelStagioni = TCtrhoteltipologieprezzi.IdCtrHotelStagioni;
                recordtipologie.IdTipologieRisorse = TCtrhoteltipologieprezzi.IdTipologieRisorse;
                // Saved at once so the new room type gets bridator generated Id before the price row
                // below points to it.
                DNROC.SaveChanges();
                // The model's IdCtrHotelTipologie is updated only when the room type is new; for
                // an existing room type it is left as the caller supplied it.
                TCtrhoteltipologieprezzi.IdCtrHotelTipologie = recordtipologie.Id;
            }

            // An IdCtrHotelPrezzi of 0, or one with no matching row, yields null here and inserts
            // a new price row.
            ctrhotelprezzi? recordprezzo = DNROC.ctrhotelprezzi.FirstOrDefault(z => z.Id == TCtrhoteltipologieprezzi.IdCtrHotelPrezzi);
            if (recordprezzo == null)
            {
                recordprezzo = new ctrhotelprezzi();
                DNROC.ctrhotelprezzi.Add(recordprezzo);
            }
            // The price is always linked to the room type found above, so changing season or
            // resource type in the model moves an existing price to the matching room type.
            recordprezzo.IdCtrHotelTipologie = recordtipologie.Id;
            recordprezzo.IdServizi = TCtrhoteltipologieprezzi.IdServizi;
            recordprezzo.Prezzo1 = TCtrhoteltipologieprezzi.Prezzo1;
            recordprezzo.PrezzoDUS = TCtrhoteltipologieprezzi.PrezzoDUS;
            recordprezzo.Prezzo2 = TCtrhoteltipologieprezzi.Prezzo2;
            recordprezzo.Prezzo3 = TCtrhoteltipologieprezzi.Prezzo3;
            recordprezzo.Prezzo4 = TCtrhoteltipologieprezzi.Prezzo4;
            recordprezzo.Prezzo5 = TCtrhoteltipologieprezzi.Prezzo5;
            recordprezzo.ValorePasto = TCtrhoteltipologieprezzi.ValorePasto;
            DNROC.SaveChanges();
            // Returning the price Id lets the next save of this model update the same row.
            TCtrhoteltipologieprezzi.IdCtrHotelPrezzi = recordprezzo.Id;
        }

        /// <summary>
        /// Removes one price row, then drops bridator room type only when no other price still points to
        /// it and no booking detail uses it. The price is deleted and saved even when the room type
        /// must stay.
        /// </summary>
        public void CancellaCtrHotelTipologiePrezzi(Ctrhoteltipologieprezzi TCtrhoteltipologieprezzi)
        {
            using var DNROC = new LibreriaDBContext();

            //Cancella il prezzo
            ctrhotelprezzi? prezzo = DNROC.ctrhotelprezzi.FirstOrDefault(z => z.Id == TCtrhoteltipologieprezzi.IdCtrHotelPrezzi);
            if (prezzo != null)
            {
                DNROC.ctrhotelprezzi.Remove(prezzo);
                // Saved before the next query because the database still returns a removed but
                // unsaved row. Without this save, the price just deleted would count as another
                // price and the room type would never be dropped.
                DNROC.SaveChanges();
            }

            //Prima controlla se ci sono altri prezzi associati alla tipologia
            prezzo = DNROC.ctrhotelprezzi.FirstOrDefault(z => z.IdCtrHotelTipologie == TCtrhoteltipologieprezzi.IdCtrHotelTipologie);
            if (prezzo == null)
            {
                //Poi controlla se ci sono prenotazioni associate
                prenotazionidettaglio? recordprenotazione = DNROC.prenotazionidettaglio.FirstOrDefault(x => x.IdCtrHotelTipologie == TCtrhoteltipologieprezzi.IdCtrHotelTipologie);
                if (recordprenotazione == null)
                {
                    ctrhoteltipologie? recordtipologia = DNROC.ctrhoteltipologie.FirstOrDefault(z => z.Id == TCtrhoteltipologieprezzi.IdCtrHotelTipologie);
                    if (recordtipologia != null)
                    {
                        DNROC.ctrhoteltipologie.Remove(recordtipologia);
                        DNROC.SaveChanges();
                    }
                }
            }
        }

        #endregion CtrHotelTipologiePrezzi
    }
}
