using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Data;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        /// <summary>
        /// Loads the report rows for one employer, year and month, joined to registry data by tax
        /// code. Only false selects entries whose swUniemensCig is null; true and null both take
        /// the other branch and select entries where it is true.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Uniemensdipendenti> CaricaUniemensDipendenti(int idaziendaenti, short anno, byte mese, bool? swuniemenssr41)
        {
            ObservableCollection<Uniemens.Model.Uniemensdipendenti> listaUniemensdipendenti = new ObservableCollection<Uniemens.Model.Uniemensdipendenti>();
            IQueryable<Model.Uniemensdipendenti> listaUniemensdipendenti_s;
            using (LibreriaDBContext lib_db = new LibreriaDBContext())
            {
                // A null flag is not treated as false here, so passing null returns the flagged
                // entries.
                if (swuniemenssr41 == false)
                {
                    // The inner join drops report rows whose tax code has no registry match, and
                    // keeps only subject types 01, 02, 04, 07 and 09.
                    listaUniemensdipendenti_s = (from c in lib_db.uniemensdipendenti
                                                 where c.IdAziendeEnti == idaziendaenti && c.Anno == anno && c.Mese == mese && c.swUniemensCig == null
                                                 join anag in lib_db.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                                 where anag.TipoSoggetto == "01" || anag.TipoSoggetto == "02" || anag.TipoSoggetto == "04" || anag.TipoSoggetto == "07" || anag.TipoSoggetto == "09"
                                                 select new Model.Uniemensdipendenti
                                                 {

                                                     // Distinct compares the whole projection, Id
                                                     // included, so it removes only exact repeats
                                                     // produced by the join, such as two registry rows
                                                     // with the same tax code and identical values.
                                                     Id = c.Id,
                                                     CodiceFiscale = c.CodiceFiscale,
                                                     NomeDipendente = anag.RagionprineVane,
                                                     Cognome = anag.Cognome,
                                                     Nome = anag.Nome,

                                                     Qualifica1=c.Qualifica1,
                                                     Qualifica2=c.Qualifica2,
                                                     Qualifica3=c.Qualifica3,
                                                     TipoContribuzione=c.TipoContribuzione
                                                     
                                                 }).Distinct().OrderBy(z => z.NomeDipendente);


                }
                else
                {
                    // Same query as the other branch except for the swUniemensCig filter; keep the
                    // two in step when changing fields or subject types.
                    listaUniemensdipendenti_s = (from c in lib_db.uniemensdipendenti
                                                 where c.IdAziendeEnti == idaziendaenti && c.Anno == anno && c.Mese == mese && c.swUniemensCig == true
                                                 join anag in lib_db.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                                 where anag.TipoSoggetto == "01" || anag.TipoSoggetto == "02" || anag.TipoSoggetto == "04" || anag.TipoSoggetto == "07" || anag.TipoSoggetto == "09"
                                                 select new Model.Uniemensdipendenti
                                                 {

                                                     Id = c.Id,
                                                     CodiceFiscale = c.CodiceFiscale,
                                                     NomeDipendente = anag.RagionprineVane,
                                                     Cognome = anag.Cognome,
                                                     Nome = anag.Nome,

                                                     Qualifica1 = c.Qualifica1,
                                                     Qualifica2 = c.Qualifica2,
                                                     Qualifica3 = c.Qualifica3,
                                                     TipoContribuzione = c.TipoContribuzione

                                                 }).Distinct().OrderBy(z => z.NomeDipendente);

                }
                // Enumerating here runs the query while the context is still open; deferring it
                // past the using block would fail.
                foreach (Uniemens.Model.Uniemensdipendenti uniemensdipendenti in listaUniemensdipendenti_s)
                {
                    listaUniemensdipendenti.Add(uniemensdipendenti);
                }

            }

            // Returns an empty collection, never null, when nothing matches.
            return listaUniemensdipendenti;
        }
    }
}
