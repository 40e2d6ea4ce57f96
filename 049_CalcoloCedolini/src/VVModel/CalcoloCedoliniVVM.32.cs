using System.ComponentModel;
using Presenze;
using Libreria;
using System;
using System.Collections.Generic;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        internal List<string> GetCodiciFiscaliFamiliari(string grado, bool swinabile)
        {

            return provider.GetCodiciFiscaliFamiliari(DipendenteCorrente.Anagrafica.Id, grado, swinabile);
        }
        internal void RicalcoloNewgam(UCCalcoloCedoliniPresenze uCCalcoloCedoliniPresenze,UCPresenzeGestione ucGestione)
        {
            PresenzeVVM.AggiornaPresenzeCedolino(CedolinoCorrente.Id);
            // Full weeks run Monday to Sunday, so the range starts on the Monday on or before the
            // first day of the month.
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime primo_giorno, out DateTime ultimo_giorno);
            DateTime primo_giorno_settimana = primo_giorno;

            switch (primo_giorno_settimana.DayOfWeek)
            {
                case DayOfWeek.Monday: // CASO BASE
                    break;
                case DayOfWeek.Tuesday:
                    primo_giorno_settimana = primo_giorno.AddDays(-1);
                    break;
                case DayOfWeek.Wednesday:
                    primo_giorno_settimana = primo_giorno.AddDays(-2);
                    break;
                case DayOfWeek.Thursday:
                    primo_giorno_settimana = primo_giorno.AddDays(-3);
                    break;
                case DayOfWeek.Friday:
                    primo_giorno_settimana = primo_giorno.AddDays(-4);
                    break;
                case DayOfWeek.Saturday:
                    primo_giorno_settimana = primo_giorno.AddDays(-5);
                    break;
                case DayOfWeek.Sunday:
                    primo_giorno_settimana = primo_giorno.AddDays(-6);
                    break;
            }
            // The day before that Monday is a Sunday. The loop moves it forward a week at a time
            // while it stays in the current month, so the range ends on the month's last Sunday.
            // For a month starting on a Wednesday, the range starts two days before the 1st.
            // Trailing days after the last Sunday are not included.
            DateTime ultimo_sabato = primo_giorno_settimana.AddDays(-1);

            while (ultimo_sabato.AddDays(7).Month == MeseCorrente)
                ultimo_sabato = ultimo_sabato.AddDays(7);
            provider.GetPresenzeNewgam(DipendenteCorrente.Rapportolavorovarianti, primo_giorno_settimana, ultimo_sabato);

            // Attendance is reloaded only after the import so that the grid shows the new data.
            CaricaPresenze();
            ucGestione.CaricaGiorni(uCCalcoloCedoliniPresenze.griglia);
        }
    }
}
