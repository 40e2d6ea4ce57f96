using EsportazioneCP.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {

        internal ObservableCollection<ElementiPaga> CaricaElementiPaga(int idazienda, DateTime datarif)
        {
            // Gives the last day of the month only when datarif is the first of a month: 1 March
            // gives 31 March.
            DateTime datafinemese = datarif.AddMonths(1).AddDays(-1);

            ObservableCollection<ElementiPaga> elementipaga = new ObservableCollection<ElementiPaga>();

            ElementiPaga ep;
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // First throws if the dgpaghe table is empty; bridator ElementoScatti picks the
                // seniority item.
                dgpaghe paghe = dbContext.dgpaghe.First();

                var retribuzioni = dbContext.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda).Select(Trapp => new { matricola = Trapp.ProgressivoAssunzione, varianti = Trapp.rapportilavorovarianti.Select(Tvar => new { variante = Tvar, contratto = Tvar.contratti, tipopaghe = Tvar.aziendeattivita.TipoPaghe, valoripaga = Tvar.valoripaga.Where(x => x.Decorrenza <= datafinemese).Select(Tval => new { valorepaga = Tval, elementoretributivo = Tval.elementiretributivi }) }) });
                foreach (var riferimenti in retribuzioni)
                {
                    // Only the variant with the latest Decorrenza on or before month end is used;
                    // employees with none are left out.
                    var retribuzione = riferimenti.varianti.Where(x => x.variante.Decorrenza <= datafinemese).OrderByDescending(o => o.variante.Decorrenza).FirstOrDefault();
                    if (retribuzione != null)
                    {

                        int numpos = 13;
                        ep = new ElementiPaga();
                        ep.Matricola = riferimenti.matricola;

                        var elencovalori = retribuzione.valoripaga.Select(x=> x.elementoretributivo).DistinctBy(y=> y.Id);
                        foreach( var element in elencovalori)
                        {
                            // For each pay item, only bridator latest value in force at month end
                            // counts.
                            var campo = retribuzione.valoripaga.Where(x => x.elementoretributivo.Id == element.Id).OrderByDescending(o => o.valorepaga.Decorrenza).FirstOrDefault();
                            // Hourly variants store the rate divided by the contract divisor,
                            // rounded to 5 decimals: 1730 / 173 gives 10.
                            if (retribuzione.variante.TipoRetribuzione == "O" && retribuzione.contratto != null) if(retribuzione.contratto.DivisoreOrario!=null) campo.valorepaga.Valore = FunzioniNumeriche.Arrotonda(campo.valorepaga.Valore / retribuzione.contratto.DivisoreOrario.Value, 5);

                            if (campo != null)
                            {
                                // Seniority goes to position 5, items coded SUP or PERS to 8, and
                                // PREMIO or PROD to 12. The first matching rule wins.
                                if (campo.elementoretributivo.Id == paghe.ElementoScatti) ep.Valori[5] = campo.valorepaga.Valore;
                                else if (campo.elementoretributivo.Codice.ToUpper().Contains("SUP") || campo.elementoretributivo.Codice.ToUpper().Contains("PERS")) ep.Valori[8] = campo.valorepaga.Valore;
                                else if (campo.elementoretributivo.Codice.ToUpper().Contains("PREMIO") || campo.elementoretributivo.Codice.ToUpper().Contains("PROD")) ep.Valori[12] = campo.valorepaga.Valore;
                                else
                                {
                                    // Other items fill positions 14 to 19 in the order they are
                                    // found; any after the sixth are dropped.
                                    numpos += 1;
                                    if(numpos<= 19) ep.Valori[numpos] = campo.valorepaga.Valore;
                                }
                            }
                        }
                        ep.DataScatti = retribuzione.variante.DataProssimoScatto;
                        ep.NumeroScatti = retribuzione.variante.NumeroScattiMaturati;
                        elementipaga.Add(ep);
                    }
                }
            }

            return elementipaga;
        }
    }
}
