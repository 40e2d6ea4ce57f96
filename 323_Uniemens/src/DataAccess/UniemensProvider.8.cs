using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Linq;


namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        internal List<Libreria.Model.presenze> CaricaPresenzeCedolino(int idcedolino)
        {
            List<Libreria.Model.presenze> lpres = new List<Libreria.Model.presenze>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query runs before the context is disposed, so the list is fully loaded; it
                // is empty when the payslip has no attendance.
                lpres = db.presenze.Where(z => z.IdCedolini == idcedolino).ToList();
            }
            return lpres;
        }

        public void AggiornaUniemensdipSettimaneGiorni(Model.Uniemens TUniemensdipendenti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.uniemensdipendenti recorddip = db.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);

                //copio solo le settimane nella riga padre
                recorddip.Settimana1 = TUniemensdipendenti.Settimana1;
                recorddip.Settimana2 = TUniemensdipendenti.Settimana2;
                recorddip.Settimana3 = TUniemensdipendenti.Settimana3;
                recorddip.Settimana4 = TUniemensdipendenti.Settimana4;
                recorddip.Settimana5 = TUniemensdipendenti.Settimana5;
                recorddip.Settimana6 = TUniemensdipendenti.Settimana6;
                recorddip.TipoCopertura1 = TUniemensdipendenti.TipoCopertura1;
                recorddip.TipoCopertura2 = TUniemensdipendenti.TipoCopertura2;
                recorddip.TipoCopertura3 = TUniemensdipendenti.TipoCopertura3;
                recorddip.TipoCopertura4 = TUniemensdipendenti.TipoCopertura4;
                recorddip.TipoCopertura5 = TUniemensdipendenti.TipoCopertura5;
                recorddip.TipoCopertura6 = TUniemensdipendenti.TipoCopertura6;

                foreach (var recordsett in TUniemensdipendenti.Tsettimane)
                {
                    // A week whose Id matches no stored row is added as a new row and then filled
                    // by the copy.
                    Libreria.Model.uniemenssettimane? rs = db.uniemenssettimane.FirstOrDefault(z => z.Id == recordsett.Id);
                    if (rs == null)
                    {
                        rs = new Libreria.Model.uniemenssettimane();
                        db.uniemenssettimane.Add(rs);
                    }

                    GestioneDB.CopiaProprieta(recordsett, rs);

                }

                //ora inserisco le giornate con relativi dettagli
                foreach (var recordgg in TUniemensdipendenti.TUniemensgiorno)
                {
                    Libreria.Model.uniemensgiorno? gg = db.uniemensgiorno.FirstOrDefault(z => z.Id == recordgg.Id);

                    // Day rows are only copied onto rows already stored; unlike weeks and details,
                    // no day row is added here.
                    GestioneDB.CopiaProprieta(recordgg, gg);
                    foreach (var recordggdett in recordgg.Uniemensgiornodettaglio)
                    {
                        // Details follow the same rule as weeks: an unmatched Id adds a new row.
                        Libreria.Model.uniemensgiornodettaglio? ggdett = db.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == recordggdett.Id);
                        if (ggdett == null)
                        {
                            ggdett = new Libreria.Model.uniemensgiornodettaglio();
                            db.uniemensgiornodettaglio.Add(ggdett);
                        }

                        GestioneDB.CopiaProprieta(recordggdett, ggdett);
                        // The parent link is set after the copy so that it always points to the
                        // enclosing day, whatever value the copy brought in.
                        ggdett.IdUniemensGiorno = recordgg.Id;
                    }
                }
                // All parent, week, day and detail changes are written together in this one save.
                db.SaveChanges();
            }
        }

        public decimal? LeggiAccantonamento3112MP(int idaziendeenti, short anno, string codicefiscale, string qualifica1, string qualifica2, string qualifica3, string tipocontribuzione)
        {
            decimal? result = null;
            Libreria.Model.uniemensdipendenti recorddip;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the row for month 2 of the given year is read; if several rows match, the
                // first one returned is used.
                recorddip = db.uniemensdipendenti.FirstOrDefault(z =>
                z.IdAziendeEnti == idaziendeenti
                && z.Anno == anno
                && z.Mese == 2
                && z.CodiceFiscale == codicefiscale
                && z.Qualifica1 == qualifica1
                && z.Qualifica2 == qualifica2
                && z.Qualifica3 == qualifica3
                && z.TipoContribuzione == tipocontribuzione);
                if (recorddip != null)
                {
                    int? accantonamento = recorddip.Accantonamento3112;
                    // A missing provision stays null rather than becoming zero; a stored 1500
                    // becomes 1500m.
                    result = accantonamento == null ? null : (decimal)accantonamento.Value;
                }
            }

            return result;
        }
    }
}
