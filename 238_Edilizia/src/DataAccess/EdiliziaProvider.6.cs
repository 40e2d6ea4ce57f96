using Edilizia.Model;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace Edilizia.DataAccess
{
    public partial class EdiliziaProvider
    {
       

        public  ObservableCollection<DatoRiepilogo> GetRiepilogo(int idente, int mese, int anno, int idazienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                DbSet<datiedililavorocantiere> edilavorocantieriDbSet;
                DbSet<datiedililavoratore> denunceDbSet;

                edilavorocantieriDbSet = db.datiedililavorocantiere;
                denunceDbSet = db.datiedililavoratore;
                // The inner join keeps only worker records that have at least one site-work row; a
                // worker with none is left out of the summary.
                var x = from cantieri in edilavorocantieriDbSet
                        join denunce in denunceDbSet
                        on cantieri.IdDatiEdiliLavoratore equals denunce.Id
                        where denunce.IdAzienda == idazienda && denunce.IdEnte == idente && denunce.Mese == mese && denunce.Anno == anno

                        select new DatoRiepilogo
                        {
                            Dipendente = denunce.rapportilavoro.anagrafica.RagionprineVane,
                            AccantGnf = denunce.AccantonamentoGNF,
                            AccantGnfMal = denunce.AccantonamentoGNFMalInf,
                            ImponContrib = denunce.ImponibileContributivo,
                            ImponGnf = denunce.ImponibileGNF,
                            Ordinarie = denunce.datiedililavorocantiere.Sum(x => x.OreOrdinarie),
                            OreFeste = denunce.datiedililavorocantiere.Sum(x => x.OreFestivita),
                            OrePermessi = denunce.OrePermessiNonRetribuiti,
                            OreCig = denunce.OreCig,



                        };
                // The collection is built here, inside the using block, because the query only
                // runs when enumerated and needs the context still open. Rows are sorted by
                // employee name.
                return new ObservableCollection<DatoRiepilogo>(x.OrderBy(x => x.Dipendente));
            

            }

        }



        /// <summary>
        /// The parameter is matched against the company-fund link Id, not the fund Id. Returns true
        /// only when the fund's severance mode is "T"; a missing link gives false.
        /// </summary>
        internal bool swVersamentoTfr(int idcassa)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
             
                    return db.aziendeenti.Join(db.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(riga => riga.aziendeenti.Id == idcassa).Select(riga => riga.casseedili.TipoVersamentoTFR).FirstOrDefault()=="T";

            }
        }

        /// <summary>
        /// The parameter is the company-fund link Id. When no link matches, the default value of
        /// IdProvincia is returned.
        /// </summary>
        internal int GetIdProvincia(int idcassa)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
               
                    return db.aziendeenti.Join(db.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(riga => riga.aziendeenti.Id == idcassa).Select(riga => riga.casseedili.IdProvincia).FirstOrDefault();

            }
        }

    }
}
