using System;
using System.Runtime;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Model;
using GPStatisticaDipendenti.Model;

namespace GPStatisticaDipendenti.DataAccess
{
    public class GPStatisticaDipendentiProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> r = new ObservableCollection<Aziende>();

            using (var Db = new Libreria.DataContext.LibreriaDBContext())
            {
                var aziendeList = from c in Db.aziende.Include("anagrafica")
                                  select new Aziende
                                  {
                                      Id = (int)c.Id,
                                      Codice = (int)c.Codice,
                                      RagionprineVane = c.anagrafica.RagionprineVane,
                                  };

                // The projection is copied into a new Aziende for each row, after the context has
                // produced it.
                foreach (var c in aziendeList)
                {
                    Aziende a = new Aziende();
                    GestioneDB.CopiaProprieta(c, a);

                    r.Add(a);
                }
            }

            return r;
        }
        
        public ObservableCollection<Dipendenti> CaricaDipendenti(int idazienda, DateTime iniziomese, DateTime finemese)
        {
            ObservableCollection<Dipendenti> r = new ObservableCollection<Dipendenti>();
                // The context is disposed at the end of the block, so every query has to be
                // materialised inside it.
                using (var DBContext = new Libreria.DataContext.LibreriaDBContext())
                {

                // Overlap test for the month: hired on or before finemese and either never
                // dismissed or dismissed on or after iniziomese. A contract from 10 Jan to 5 Feb
                // matches both January and February.
                var Rapporti = from Trl in DBContext.rapportilavoro
                               where Trl.IdAzienda == idazienda
                               && Trl.DataAssunzione <= finemese
                                && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= iniziomese)
                               select new
                               {
                                   Trl.Id,
                                   Trl.DataAssunzione,
                                   Trl.DataLicenziamento,
                                   Nome = Trl.anagrafica.RagionprineVane,
                                   Trl.ProgressivoAssunzione,
                                   Varianti = (from z in Trl.rapportilavorovarianti
                                               select new
                                               {
                                                   TipoPaghe = z.aziendeattivita.TipoPaghe,
                                                   IdCentroCosto = z.IdCentroCosto
                                               }).Where(z => z.TipoPaghe == null)
                               };

                // Keeps only contracts with at least one variant whose payroll type is null, so
                // FirstOrDefault below never returns null.
                var Lista = (from Trl in Rapporti
                            where Trl.Varianti.Count() > 0
                            select Trl).ToList();
                
                Dipendenti t;
                // Sorting happens in memory after ToList, by the name taken from the registry
                // record.
                foreach (var dr in Lista.OrderBy(z => z.Nome))
                {
                    t = new Dipendenti();
                    GestioneDB.CopiaProprieta(dr, t);
                    // The cost centre comes from the first variant without a payroll type; no
                    // ordering is applied, so with several such variants the one picked is not
                    // fixed.
                    t.IdCentroCosto = dr.Varianti.FirstOrDefault().IdCentroCosto;

                    r.Add(t);
                }
            }

            return r;
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> r;
            r = GestioneDB.CaricaDati<Libreria.GestioneTabelle.Tabelle, centricosto>();
            // Returns a new collection ordered by Descrizione; the loaded collection itself is
            // left unsorted.
            return new ObservableCollection<Libreria.GestioneTabelle.Tabelle>((from z in r orderby z.Descrizione select z));
        }
    }
}
