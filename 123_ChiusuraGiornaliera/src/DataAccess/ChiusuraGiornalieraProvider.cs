/*
 * Reads the hotel module record that holds DataLavoro and, when updating it, rewrites the previous
 * day's meal counts for each accommodation facility. AggiornaObviTix does all its changes on one
 * database context, so the meal rows and the new DataLavoro are saved together by the single
 * GestioneDB.Salvadati call at the end.
 */
using ChiusuraGiornaliera.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibroScarico.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusuraGiornaliera.DataAccess
{
    public partial class ChiusuraGiornalieraProvider
    {
        public Obvitix GetDatiModuloHotel()
        {
            Obvitix rec = new Obvitix();
            LibreriaHotel.Model.Obvitix rechotel = LibreriaHotel.VarieHotel.GetObviTix();
            // Fills a new local Obvitix from the record returned by the hotel library, so callers
            // get this project's model type.
            GestioneDB.CopiaProprieta<LibreriaHotel.Model.Obvitix, Obvitix>(rechotel, rec);

            return rec;
        }
        public bool AggiornaObviTix(Obvitix itemdarec)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Meal rows are recomputed only if some tipologiapasti is flagged
                // swTipologiaHotel. Its Id is set only on newly created rows.
                tipologiapasti? rectipopasto = ctx.tipologiapasti.FirstOrDefault(x => x.swTipologiaHotel == true);
                if (rectipopasto != null)
                {
                    // Loads every pastierogati row once, so each facility is matched in memory
                    // rather than by a new query.
                    ObservableCollection<pastierogati> listapasti = new ObservableCollection<pastierogati>(ctx.pastierogati);
                    // Counts refer to the day before the working date: a DataLavoro of the 10th
                    // updates the rows dated the 9th. Matching uses exact DateTime equality.
                    DateTime dataprec = itemdarec.DataLavoro.AddDays(-1);
                    foreach (Libreria.Model.strutturericettive  rec  in  ctx.strutturericettive)
                    {
                        pastierogati? rcsemp = listapasti.FirstOrDefault(x=> x.IdStrutturaRicettiva == rec.Id && x.DataErogazione == dataprec);
                        if(rcsemp == null)
                        {
                            rcsemp = new pastierogati();
                            rcsemp.IdStrutturaRicettiva = rec.Id;
                            rcsemp.DataErogazione = dataprec;
                            rcsemp.IdTipologiaPasti = rectipopasto.Id;
                            ctx.pastierogati.Add(rcsemp);
                        }
                        int nseop = 0;
                        int nsepf = 0;
                        int nsepc = 0;
                        int nsecola = 0;
                        LibroScaricoProvider prov = new LibroScaricoProvider();
                        prov.GetDatiEsterni(rec.Id, dataprec, ref nseop, ref nsecola, ref nsepf, ref nsepc);
                        // The counts are mapped out of their ref order: nsepc becomes PastiCena,
                        // nsecola PastiColazione, and nsepf PastiPranzo.
                        rcsemp.PastiCena = nsepc;
                        rcsemp.PastiColazione = nsecola;
                        rcsemp.PastiPranzo = nsepf;

                    }


                }
                obvitix? rechotel = null;
                rechotel = ctx.obvitix.FirstOrDefault(z => z.Id == 1);
                // With no obvitix row of Id 1, nothing is saved, and the meal changes above are
                // dropped as well.
                if (rechotel == null) return false;
                rechotel.DataLavoro = itemdarec.DataLavoro;
                return GestioneDB.Salvadati(ctx);
            }

        }
    }
}
