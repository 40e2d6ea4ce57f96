/*
 * Builds data for a series printout: one method turns a booking detail into a row of
 * three-character day cells, and the query helpers load the season in force for an IdCtrHotel at a
 * date, the room types of a season with their resource descriptions, and the id of the first
 * accommodation structure. Each query opens its own LibreriaDBContext and copies results into
 * model objects before that context is disposed, so callers never hold tracked entities.
 */
#region using
using CtrHotel.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
#endregion
namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        #region struttura serie

        /// <summary>
        /// Draws the booking as a text bar over datini..datfin, three characters per day, and
        /// stores each slice in the Dettaglio property numbered from datainizio. Example: a
        /// three-day range gives lungtotale 9; description "AB" with arrival on datini becomes
        /// "&lt;AB", padded to "&lt;AB======", and if datfin is the day before departure the last
        /// character becomes "&gt;", giving cells "&lt;AB", "===", "==&gt;".
        /// </summary>
        private void Inseriscidettaglio(ref ObservableCollection<StampaDettaglio> listadettaglio, prenotazioni prenotazioni,
            prenotazionidettaglio prenotazionidettaglio, tipologierisorse tipologierisorse, ctrhoteltipologie ctrhoteltipologie, DateTime datini, DateTime datfin, DateTime datainizio)
        {
            StampaDettaglio Ndettaglio = new StampaDettaglio();
            Ndettaglio.IdTipologia = ctrhoteltipologie.IdTipologieRisorse;
            Ndettaglio.CodiceTipologia = tipologierisorse.Codice;
            Ndettaglio.DescrizioneTipologia = tipologierisorse.Descrizione;

            Ndettaglio.DataArrivo = prenotazionidettaglio.DataArrivo;

            string stringadettaglio = prenotazioni.Descrizione;
            // The "<" marks that the stay begins inside this range rather than before it.
            if (datini == prenotazionidettaglio.DataArrivo) stringadettaglio = "<" + stringadettaglio;
            int lungtotale = (datfin.Subtract(datini).Days + 1) * 3;

            // Longer descriptions are not padded, and only the leading characters that fall into
            // the day cells are shown.
            if (stringadettaglio.Length < lungtotale) stringadettaglio = stringadettaglio.PadRight(lungtotale, '=');

            // A closing ">" appears only when the last night of the stay is datfin.
            if (datfin == prenotazionidettaglio.DataPartenza.AddDays(-1)) stringadettaglio = stringadettaglio.Substring(0, lungtotale - 1) + ">";

            for (DateTime data = datini; data <= datfin; data=data.AddDays(1))
            {
                int finest = data.Subtract(datini).Days * 3;
                // The index is 1-based from datainizio, so the fifth day gives "Dettaglio05";
                // StampaDettaglio needs a property with that name for every day shown, otherwise
                // GetProperty returns null and SetValue throws.
                int inddata = data.Subtract(datainizio).Days+1;
                string nomemod = "Dettaglio" + inddata.ToString("00");
                string mod = stringadettaglio.Substring(finest, 3);
                Ndettaglio.GetType().GetProperty(nomemod).SetValue(Ndettaglio, mod);
            }

            listadettaglio.Add(Ndettaglio);
        }

        internal Ctrhotelstagioni PrendiStagioneSerie(int idctrhotel, DateTime datainizio)
        {
            Ctrhotelstagioni CHS = null;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Takes the latest date row starting on or before datainizio for this IdCtrHotel,
                // with its season and reference loaded; null means no season, and the method
                // returns null.
                var rsdat = DNROC.ctrhoteldate
                    .Include("ctrhotelstagioni")
                    .Include("ctrhotelstagioni.ctrhotelriferimenti")
                    .OrderByDescending(o => o.DataInizio)
                    .FirstOrDefault(z => z.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idctrhotel && z.DataInizio <= datainizio);
                if (rsdat != null)
                {
                    CHS = new Ctrhotelstagioni();
                    GestioneDB.CopiaProprieta(rsdat.ctrhotelstagioni, CHS);
                }
            }
            return CHS;

        }

        internal ObservableCollection<Ctrhoteltipologie> PrendiTipologieserie(int idctrhotel, Ctrhotelstagioni stagione)
        {
            ObservableCollection<Ctrhoteltipologie> elencoc = new ObservableCollection<Ctrhoteltipologie>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each season is projected with its tipologie joined to tipologierisorse, then
                // only the season whose Id matches stagione.Id is kept.
                var rsser = DNROC.ctrhotelstagioni
                .Select(Tctrhotelstag => new
                {
                    ctrhotelstagioni = Tctrhotelstag,
                    ctrhoteltipologie = (from Tctrhoteltipol in DNROC.ctrhoteltipologie
                                         join TTiporis in DNROC.tipologierisorse
                                         on Tctrhoteltipol.IdTipologieRisorse equals TTiporis.Id
                                         select new
                                         {
                                             Tctrhoteltipol,
                                             TTiporis
                                         }
                    ).Where(z => z.Tctrhoteltipol.IdCtrHotelStagioni == Tctrhotelstag.Id)
                    .Select(z => new
                    {
                        z.Tctrhoteltipol,
                        z.TTiporis
                    }).ToList()
                })
              .FirstOrDefault(z => z.ctrhotelstagioni.Id == stagione.Id);
                foreach (var item in rsser.ctrhoteltipologie)
                {
                    Ctrhoteltipologie Nctrhoteltipologie = new Ctrhoteltipologie();
                    Nctrhoteltipologie.Id = item.Tctrhoteltipol.Id;
                    // Tipologia carries the resource description, not a code.
                    Nctrhoteltipologie.Tipologia = item.TTiporis.Descrizione;
                    Nctrhoteltipologie.NumeroCamere = item.Tctrhoteltipol.NumeroCamere;
                    Nctrhoteltipologie.IdTipologieRisorse = item.TTiporis.Id;
                    elencoc.Add(Nctrhoteltipologie);
                }
            }
            return elencoc;
        }

        internal int? CercaPrimaStruttura()
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Yields null when the table has no rows.
                return DNROC.strutturericettive.FirstOrDefault()?.Id;
            }
        }

        #endregion
    }
}
