/*
 * Checks the tourist-tax amount from VarieHotel.CalcoloTassaSoggiorno and the service VAT code
 * from CodiceIvaServizio, using parameter objects built in memory. Each case starts from Parametri
 * and sets only the fields it tests. The arguments after the two stay dates are the exemption
 * code, the exemption's start and the booking date, and each case leaves unused ones null.
 */
using System;
using System.Collections.ObjectModel;
using LibreriaHotel;
using LibreriaHotel.Model;

namespace Main.Tests
{
    public class TassaSoggiornoTests
    {
        /// <summary>
        /// Builds a base of 2 per night with empty period and exemption lists, so with no periods
        /// every night pays the full amount; importo can be null to test the no-tax case.
        /// </summary>
        private static Parametritassasoggiorno Parametri(decimal? importo = 2m)
            => new Parametritassasoggiorno
            {
                ImportoTassaSoggiorno = importo,
                ListaPeriodi = new ObservableCollection<Perioditassasoggiorno>(),
                ListaEsenzioni = new ObservableCollection<Esenzionitassasoggiorno>()
            };

        /// <summary>
        /// A fixed arrival day shared by the tests, so each expected total depends only on the
        /// nights and the parameters.
        /// </summary>
        private static readonly DateTime Arrivo = new DateTime(2026, 7, 10);

        [Fact]
        public void Ogni_notte_vale_l_importo_della_struttura()
        {
            // Tre notti: 10, 11 e 12 luglio; il giorno di partenza non si paga.
            Assert.Equal(6m, VarieHotel.CalcoloTassaSoggiorno(Parametri(), Arrivo, Arrivo.AddDays(3), null, null, null));
        }

        [Fact]
        public void Senza_importo_non_c_e_tassa()
        {
            // Both a null amount and null parameters give null rather than 0.
            Assert.Null(VarieHotel.CalcoloTassaSoggiorno(Parametri(null), Arrivo, Arrivo.AddDays(3), null, null, null));
            Assert.Null(VarieHotel.CalcoloTassaSoggiorno(null, Arrivo, Arrivo.AddDays(3), null, null, null));
        }

        [Fact]
        public void Oltre_il_massimo_di_pernotti_vale_la_percentuale_dopo_il_massimo()
        {
            var p = Parametri();
            // The first 2 nights pay the full 2 and later nights pay 50 percent of it.
            p.MaxPernottiTassaSoggiorno = 2;
            p.PercentualeTassaSoggiornoDopoMax = 50;
            // 2 notti piene (4) e 2 a metà (2).
            Assert.Equal(6m, VarieHotel.CalcoloTassaSoggiorno(p, Arrivo, Arrivo.AddDays(4), null, null, null));
        }

        [Theory]
        [InlineData("2026-06-30", "2026-07-02", 3)]  // 30/6 al 50%, 1/7 al 100%
        [InlineData("2026-12-31", "2027-01-02", 2)]  // 31/12 e 1/1 cadono nel periodo d'autunno (50%), che continua fino al 1° luglio
        public void Ogni_notte_prende_la_percentuale_del_suo_periodo(string arrivo, string partenza, decimal atteso)
        {
            var p = Parametri();
            // Periods give only a start; a night takes the percentage of the latest start before
            // or on it, wrapping across the year end, so with July and October starts every night
            // from October to the end of June pays 50 percent.
            p.ListaPeriodi.Add(new Perioditassasoggiorno { GiornoInizio = 1, MeseInizio = 7, PercentualeApplicata = 100 });
            p.ListaPeriodi.Add(new Perioditassasoggiorno { GiornoInizio = 1, MeseInizio = 10, PercentualeApplicata = 50 });
            Assert.Equal(atteso, VarieHotel.CalcoloTassaSoggiorno(p, DateTime.Parse(arrivo), DateTime.Parse(partenza), null, null, null));
        }

        [Fact]
        public void L_esenzione_toglie_la_sua_percentuale_dalla_decorrenza()
        {
            var p = Parametri();
            // The code passed to the calculation is matched against Codice; Percentuale 100
            // removes the whole amount for the nights it covers.
            p.ListaEsenzioni.Add(new Esenzionitassasoggiorno { Codice = "MIN", Percentuale = 100 });
            // Esente dal terzo giorno: pagano 10 e 11 luglio.
            Assert.Equal(4m, VarieHotel.CalcoloTassaSoggiorno(p, Arrivo, Arrivo.AddDays(4), "MIN", Arrivo.AddDays(2), null));
            // Senza decorrenza l'esenzione vale per tutto il soggiorno; un codice sconosciuto non esenta.
            Assert.Equal(0m, VarieHotel.CalcoloTassaSoggiorno(p, Arrivo, Arrivo.AddDays(4), "MIN", null, null));
            // Four nights at 2 give 8: the unmatched code changes nothing.
            Assert.Equal(8m, VarieHotel.CalcoloTassaSoggiorno(p, Arrivo, Arrivo.AddDays(4), "XXX", null, null));
        }

        [Theory]
        [InlineData("2026-03-31", 3)]  // prenotata entro il termine: importo precedente
        [InlineData("2026-04-01", 6)]  // prenotata dopo: importo corrente
        public void Le_prenotazioni_entro_il_termine_pagano_l_importo_precedente(string prenotazione, decimal atteso)
        {
            var p = Parametri();
            p.ImportoTassaSoggiornoPrecedente = 1m;
            // A booking on the term date itself still pays 1 per night, 3 for three nights; the
            // next day pays the current 2, 6 in all, so the term is inclusive.
            p.TermineTassaSoggiornoPrecedente = new DateTime(2026, 3, 31);
            Assert.Equal(atteso, VarieHotel.CalcoloTassaSoggiorno(p, Arrivo, Arrivo.AddDays(3), null, null, DateTime.Parse(prenotazione)));
        }

        [Fact]
        public void Il_codice_iva_dei_servizi_alberghieri_vale_se_il_servizio_lo_chiede()
        {
            // When the second argument is true the third code is returned; when it is null the
            // first is kept.
            Assert.Equal("10", VarieHotel.CodiceIvaServizio("22", true, "10"));
            Assert.Equal("22", VarieHotel.CodiceIvaServizio("22", null, "10"));
        }
    }
}
