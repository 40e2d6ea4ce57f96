using Uniemens.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Main.Helpers;
using System.Windows;
using System.Windows.Controls;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        private ObservableCollection<Uniemensautorizcig> CaricaUniemensAutorizCIG(int iduniemensdipendenti, string causale)
        {
            ObservableCollection<Uniemensautorizcig> oc = new ObservableCollection<Uniemensautorizcig>();
            Uniemensautorizcig at;
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Rows are filtered by employee and cause together; a different cause for the same
                // employee yields an empty collection, never null.
                IEnumerable<Libreria.Model.uniemensautorizcig> lista = db.uniemensautorizcig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti && z.Causale == causale);
                foreach (Libreria.Model.uniemensautorizcig rec in lista)
                {
                    at = new Uniemensautorizcig();
                    // Properties are copied from the entity into a new model object, so the
                    // returned items do not depend on the context disposed below.
                    GestioneDB.CopiaProprieta(rec, at);
                    oc.Add(at);
                }
            }
            return oc;
        }
        private ObservableCollection<Uniemenscollaboratori> CaricaUniemensCollaboratori(int idazienda, short anno, byte mese)
        {
            ObservableCollection<Uniemenscollaboratori> oc = new ObservableCollection<Uniemenscollaboratori>();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                IQueryable<Libreria.Model.uniemenscollaboratori> lista = DNROC.uniemenscollaboratori.Where(z => z.IdAzienda == idazienda && z.Anno == anno && z.Mese == mese);
                var oritem = from c in lista
                             select new Uniemenscollaboratori
                             {
                                 // Each collaborator row is projected directly; no row is filtered
                                 // out for lacking a registry match.
                                 Id = c.Id,
                                 IdAzienda = c.IdAzienda,
                                 Anno = c.Anno,
                                 Mese = c.Mese,
                                 CodiceComune = c.CodiceComune,
                                 Aliquota = c.Aliquota,
                                 DataDal = c.DataDal,
                                 DataAl = c.DataAl,
                                 TipoRapporto = c.TipoRapporto,
                                 CodiceAttivita =c.CodiceAttivita,
                                 Imponibile = (int)c.Imponibile,
                                 AltraAssicurazione = c.AltraAssicurazione,
                                 CodCalamita = c.CodCalamita,
                                 CodiceFiscale = c.CodiceFiscale,
                                 NomeDipendente = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).RagionprineVane,

                                 Cognome = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).Cognome,
                                 Nome = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).Nome,


                             };
                // The sort runs on the projected NomeDipendente, so collaborators with no matching
                // registry row (null name) end up grouped together rather than dropped.
                foreach (var rec in oritem.OrderBy(z => z.NomeDipendente))
                    oc.Add(rec);
            }
            return oc;
        }

        internal decimal PrendiContributoInpdap(int idRapportoLavoroVarianti, int meseCompetenza)
        {

            decimal Risultato = 0;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only payslip rows of type "A" are summed, matched by contract variant and the
                // payslip type's competence month; the year is not part of the filter.
                var listaTenti = DNROC.cedolinienti.Where(Tenti => Tenti.Tipo == "A" && Tenti.cedolini.IdRapportoLavoroVarianti == idRapportoLavoroVarianti && Tenti.cedolini.cedolinitipi.MeseCompetenza == meseCompetenza).
                             Select(Tenti => new
                             {
                                 importo = Tenti.ContributoDipendente1
                             });
                foreach (var rec in listaTenti)
                    Risultato = Risultato + FunzioniNumeriche.ToDecimal(rec.importo);
            }
            return Risultato;
        }


    }
}
