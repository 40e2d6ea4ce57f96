/*
 * Checks the static calculations of the hotel studies provider. CalcolaPercentuali fills totals,
 * shares and average revenue on the general data, the arrangement rows and the department rows.
 * ContaGiorni counts a year's open days and empty days from a closure predicate and a set of dates
 * with guests.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using StudiHotel.DataAccess;
using StudiHotel.Model;

namespace Hotel.Tests
{
    public class StudiHotelTests
    {
        [Fact]
        public void Percentuali_DellePresenzeEDeiRicavi()
        {
            // Presences are 1+2=3; the free presence is not added. The shares are 1/3=33.33 and
            // 2/3=66.67, rounded to two decimals.
            var dati = new DatiStudi { PresenzeFinoA3GG = 1, PresenzeOltre3GG = 2, PresenzeGratuite = 1 };
            var arrangiamenti = new ObservableCollection<DatiArrangiamenti>
            {
                new DatiArrangiamenti { IdArrangiamento = 1, Presenze = 2, Valore = 100m },
                new DatiArrangiamenti { IdArrangiamento = 2, Presenze = 1, Valore = 0m },
            };
            // Total revenue is the sum over departments, 300+100=400, so department 1 is 75%.
            var reparti = new ObservableCollection<DatiReparti>
            {
                new DatiReparti { IdReparto = 1, Valore = 300m },
                new DatiReparti { IdReparto = 2, Valore = 100m },
            };
            StudiHotelProvider.CalcolaPercentuali(dati, arrangiamenti, reparti);
            Assert.Equal(3, dati.Presenze);
            Assert.Equal(400m, dati.TotaleRicavi);
            Assert.Equal(33.33m, dati.PercentualeFinoA3GG);
            Assert.Equal(66.67m, dati.PercentualeOltre3GG);
            Assert.Equal(66.67m, arrangiamenti[0].PercentualePresenze);
            // The revenue share is over the arrangements' own total (100+0=100), not over 400.
            // Average revenue is 100/2=50.
            Assert.Equal(100m, arrangiamenti[0].PercentualeRicavi);
            Assert.Equal(50m, arrangiamenti[0].RicavoMedio);
            Assert.Equal(75m, reparti[0].Percentuale);
        }

        [Fact]
        public void Percentuali_ZeroSenzaPresenzeNeRicavi()
        {
            // All counts are zero. Every share and average must come out 0 rather than dividing by
            // zero.
            var dati = new DatiStudi();
            var arrangiamenti = new ObservableCollection<DatiArrangiamenti> { new DatiArrangiamenti() };
            var reparti = new ObservableCollection<DatiReparti> { new DatiReparti() };
            StudiHotelProvider.CalcolaPercentuali(dati, arrangiamenti, reparti);
            Assert.Equal(0m, dati.PercentualeFinoA3GG);
            Assert.Equal(0m, arrangiamenti[0].RicavoMedio);
            Assert.Equal(0m, reparti[0].Percentuale);
        }

        [Fact]
        public void GiorniApertura_EsclusaLaChiusuraEVuotiSenzaOspiti()
        {
            var dati = new DatiStudi();
            var occupati = new HashSet<DateTime> { new DateTime(2024, 3, 1), new DateTime(2024, 3, 2), new DateTime(2024, 1, 5) };
            // Closed all January: 2024 has 366 days, 335 open, 2 of them with guests.
            StudiHotelProvider.ContaGiorni(2024, g => g.Month == 1, occupati, dati);
            // The guest day of 5 January falls in the closed month and is not counted, so
            // 335-2=333 days are empty.
            Assert.Equal(335, dati.GiorniApertura);
            Assert.Equal(333, dati.GiorniVuoti);
        }
    }
}
