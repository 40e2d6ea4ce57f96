using Libreria;
using LibreriaPaghe;
using DatiStatistici.Model;
using System;
using System.Collections.Generic;
using System.Linq;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {
        private decimal? CalcoloRivalutazione(DatiVariabili dativigenti, decimal? Accantonamento3112, List<Anticipazioni> listaanticipazioni, int mesecalcolo)
        {
            decimal riv = Math.Round(Accantonamento3112.Value * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);
            var tot = listaanticipazioni.Sum(x => x.Importo);
            if (tot != 0)
            {
                riv = 0;
                decimal Imptogliere = FunzioniNumeriche.ToDecimal(Accantonamento3112);
                // Only advances before the month being calculated are revalued separately.
                for (int mese = 1; mese < mesecalcolo; mese++)
                    {
                        decimal impmese = Libreria.FunzioniNumeriche.ToDecimal(listaanticipazioni.Where(x => x.Mese == mese).Sum(z => z.Importo));
                        // Capping each month's advances at the remaining balance keeps the
                        // revalued total from exceeding the year-end balance.
                        if (impmese > Imptogliere)
                            impmese = Imptogliere;
                        if (impmese != 0)
                        {
                            decimal coeff = dativigenti.CoefficientiRivalutazione[mese];
                            if (coeff <= 1) //piccolo correttivo per arrivare a fine anno ad uno max 1.015
                                coeff = ((decimal)0.00125 * mese) + 1;
                            riv += Math.Round(impmese * (coeff - 1), 2);
                            Imptogliere -= impmese;
                        }
                    }
                    // The remaining balance is revalued at that month's coefficient.
                    if (Imptogliere > 0)
                        riv += Math.Round(Imptogliere * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);
            }
            return riv;
        }
    }
}
