using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Libreria;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;

namespace LibreriaHotel
{
    /// <summary>
    /// Funzioni comuni dei moduli hotel: i dati generali, la cassa automatica, la chiusura delle
    /// camere, il codice iva dei servizi e il calcolo della tassa di soggiorno.
    /// </summary>
    public static class VarieHotel
    {
        public static Obvitix GetObviTix()
        {
            return LibreriaHotelProvider.GetObviTix();
        }

        /// <summary>Apre la cassa automatica indicata nei dati generali, se ce n'è una.</summary>
        public static void AvviaCassaAutomatica()
        {
            var tipo = GetObviTix().TipoCassaAutomatica;
            if (!string.IsNullOrEmpty(tipo))
                CassaAutomatica.Dispositivo.Apri(tipo);
        }

        public static void ChiusuraCassaAutomatica()
        {
            if (CassaAutomatica.Dispositivo.TipoAperto != null)
                CassaAutomatica.Dispositivo.Chiudi();
        }

        public static int ChiusuraCamera(DataContextChiusura dcchiusura)
        {
            return LibreriaHotelProvider.ChiusuraCamera(dcchiusura);
        }

        /// <summary>
        /// Il codice iva di un servizio: quello dei servizi alberghieri dei dati generali se il
        /// servizio lo chiede, altrimenti il suo.
        /// </summary>
        public static string CodiceIvaServizio(string codiceiva, bool? swcodiceivaservizialberghieri, string codiceivaservizialberghieri)
        {
            if (swcodiceivaservizialberghieri == true)
                return codiceivaservizialberghieri;
            return codiceiva;
        }

        /// <summary>
        /// Tassa di soggiorno delle notti dal giorno di arrivo al giorno prima della partenza. Ogni
        /// notte vale l'importo della struttura (quello precedente se la prenotazione è fatta entro il
        /// suo termine) per la percentuale del periodo in cui cade (un periodo va dal suo giorno e mese
        /// di inizio all'inizio del successivo; senza periodi il 100%); oltre il numero massimo di
        /// pernotti vale la percentuale fissata per le notti dopo il massimo. L'esenzione dell'ospite
        /// toglie la sua percentuale dalle notti dalla decorrenza in poi. Null se la struttura non ha
        /// importo.
        /// </summary>
        public static decimal? CalcoloTassaSoggiorno(Parametritassasoggiorno parametri, DateTime dataarrivo, DateTime datapartenza,
            string esenzione, DateTime? decorrenzaesenzione, DateTime? dataprenotazione)
        {
            if (parametri == null)
                return null;

            decimal? importo = parametri.ImportoTassaSoggiorno;
            if (parametri.TermineTassaSoggiornoPrecedente.HasValue && dataprenotazione.HasValue
                && dataprenotazione.Value.Date <= parametri.TermineTassaSoggiornoPrecedente.Value.Date)
                importo = parametri.ImportoTassaSoggiornoPrecedente;
            if (!importo.HasValue)
                return null;

            Esenzionitassasoggiorno esenzionetrovata = null;
            if (!string.IsNullOrEmpty(esenzione) && parametri.ListaEsenzioni != null)
                esenzionetrovata = parametri.ListaEsenzioni.FirstOrDefault(x => x.Codice == esenzione);

            decimal totale = 0;
            int notte = 0;
            foreach (var giorno in GiorniTassa(parametri, dataarrivo, datapartenza))
            {
                notte++;
                decimal percentuale = giorno.Percentuale;
                if (parametri.MaxPernottiTassaSoggiorno.HasValue && parametri.MaxPernottiTassaSoggiorno.Value > 0
                    && notte > parametri.MaxPernottiTassaSoggiorno.Value)
                    percentuale = percentuale * (parametri.PercentualeTassaSoggiornoDopoMax ?? 0) / 100;
                if (esenzionetrovata != null && (!decorrenzaesenzione.HasValue || giorno.Giorno >= decorrenzaesenzione.Value.Date))
                    percentuale = percentuale * (100 - esenzionetrovata.Percentuale) / 100;
                totale += importo.Value * percentuale / 100;
            }

            return Math.Round(totale, 2, MidpointRounding.AwayFromZero);
        }

        /// <summary>Le notti del soggiorno, ciascuna con la percentuale del suo periodo.</summary>
        private static List<TamponeTassaSoggiorno> GiorniTassa(Parametritassasoggiorno parametri, DateTime dataarrivo, DateTime datapartenza)
        {
            var giorni = new List<TamponeTassaSoggiorno>();
            for (var giorno = dataarrivo.Date; giorno < datapartenza.Date; giorno = giorno.AddDays(1))
                giorni.Add(new TamponeTassaSoggiorno { Giorno = giorno, Percentuale = PercentualePeriodo(parametri, giorno) });
            return giorni;
        }

        private static decimal PercentualePeriodo(Parametritassasoggiorno parametri, DateTime giorno)
        {
            if (parametri.ListaPeriodi == null || parametri.ListaPeriodi.Count == 0)
                return 100;

            var periodi = parametri.ListaPeriodi.OrderBy(p => p.MeseInizio).ThenBy(p => p.GiornoInizio).ToList();
            int oggi = giorno.Month * 100 + giorno.Day;
            // Prima del primo inizio dell'anno vale l'ultimo periodo dell'anno prima.
            var periodo = periodi.LastOrDefault(p => p.MeseInizio * 100 + p.GiornoInizio <= oggi) ?? periodi.Last();
            return periodo.PercentualeApplicata;
        }
    }
}
