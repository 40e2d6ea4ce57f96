using System;
using System.Collections.Generic;
using System.IO;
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

        /// <summary>Riapre la camera chiusa dalla data indicata in poi (il contrario di ChiusuraCamera).</summary>
        public static void RiapriCamera(int idrisorsa, DateTime data)
        {
            LibreriaHotelProvider.RiapriCamera(idrisorsa, data);
        }

        /// <summary>
        /// True se la risorsa è libera dal giorno di inizio al giorno di fine compresi: nessuna
        /// prenotazione non annullata (comprese le chiusure), salvo quella indicata, la impegna in
        /// quei giorni.
        /// </summary>
        public static bool ControlloRisorsa(int idprenotazione, int idrisorsa, DateTime datainizio, DateTime datafine)
        {
            return LibreriaHotelProvider.ControlloRisorsa(idprenotazione, idrisorsa, datainizio, datafine);
        }

        /// <summary>
        /// Il codice alfanumerico della numerazione "CASSA" di un tipo documento: le note di credito
        /// seguono la numerazione delle fatture, salvo che i dati generali chiedano per loro una
        /// numerazione propria.
        /// </summary>
        public static string TipoDocumento(string tipodocumento, bool? swnumerazionenc)
        {
            if (tipodocumento == "NC" && swnumerazionenc != true)
                return "FT";
            return tipodocumento;
        }

        /// <summary>
        /// Il numero del documento come si stampa: numero/suffisso, dove il suffisso è quello delle
        /// ricevute della struttura o, se non c'è, il sezionale (il documento 45 del sezionale 2 è
        /// "45/2"). In suffisso torna il suffisso usato.
        /// </summary>
        public static string FormaNumeroDocumento(int idstruttura, int numerodocumento, int sezionale, ref string suffisso)
        {
            return FormaNumero(numerodocumento, sezionale, LibreriaHotelProvider.GetSuffissoRicevute(idstruttura), ref suffisso);
        }

        internal static string FormaNumero(int numerodocumento, int sezionale, string suffissoricevute, ref string suffisso)
        {
            suffisso = string.IsNullOrEmpty(suffissoricevute) ? sezionale.ToString("0") : suffissoricevute;
            return numerodocumento.ToString() + "/" + suffisso;
        }

        /// <summary>
        /// Il numero del documento per la fattura elettronica: il sezionale davanti ("2/45") salvo
        /// il sezionale 1, e dopo una barra il suffisso delle ricevute della struttura, se c'è. In
        /// suffisso torna il suffisso delle ricevute.
        /// </summary>
        public static string FormaNumeroDocumentoFE(int idstruttura, int numerodocumento, int sezionale, ref string suffisso)
        {
            return FormaNumeroFE(numerodocumento, sezionale, LibreriaHotelProvider.GetSuffissoRicevute(idstruttura), ref suffisso);
        }

        internal static string FormaNumeroFE(int numerodocumento, int sezionale, string suffissoricevute, ref string suffisso)
        {
            suffisso = suffissoricevute ?? string.Empty;
            var numero = string.Empty;
            if (sezionale != 1)
                numero += sezionale.ToString() + "/";
            numero += numerodocumento.ToString();
            if (!string.IsNullOrEmpty(suffisso))
                numero += "/" + suffisso;
            return numero;
        }

        /// <summary>
        /// Il reparto del registratore di cassa del codice iva (0 se non ne ha), o quello fissato
        /// per la matricola del registratore e la struttura.
        /// </summary>
        public static int GetRepartoIva(string codiceiva, int idstrutturaricettiva, string rtmatricola)
        {
            return LibreriaHotelProvider.GetRepartoIva(codiceiva, idstrutturaricettiva, rtmatricola);
        }

        /// <summary>
        /// Salva una richiesta (JSON) per l'interfaccia HOAU nella cartella condivisa
        /// Telematici\HOAU, da cui il collegamento la consegna.
        /// </summary>
        public static void HoauSaveRequest(string json)
        {
            SalvaRichiesta("HOAU", json, ".json");
        }

        /// <summary>
        /// Salva una richiesta per l'interfaccia Tiger nella cartella condivisa Telematici\TIGER, da
        /// cui il collegamento la consegna.
        /// </summary>
        public static void TigerSaveRequest(string richiesta)
        {
            SalvaRichiesta("TIGER", richiesta, ".txt");
        }

        private static void SalvaRichiesta(string interfaccia, string richiesta, string estensione)
        {
            var cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + interfaccia + @"\";
            SalvaRichiesta(cartella, richiesta, estensione, DateTime.Now);
        }

        internal static string SalvaRichiesta(string cartella, string richiesta, string estensione, DateTime momento)
        {
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            // Il nome porta data, ora e millesimi, con un contatore se nello stesso istante c'è già
            // una richiesta: ogni richiesta resta in un file suo.
            var nome = "request" + momento.ToString("yyyyMMddHHmmssfff");
            var file = Path.Combine(cartella, nome + estensione);
            for (int i = 1; File.Exists(file); i++)
                file = Path.Combine(cartella, nome + "_" + i.ToString() + estensione);
            File.WriteAllText(file, richiesta ?? string.Empty);
            return file;
        }

        /// <summary>
        /// I permessi della cassa automatica indicata nei dati generali: si impostano sul
        /// dispositivo; senza cassa automatica, o se il dispositivo non risponde, lo dice.
        /// </summary>
        public static void PermessiCassaAutomatica()
        {
            var tipo = GetObviTix().TipoCassaAutomatica;
            if (string.IsNullOrEmpty(tipo))
            {
                MessageBox.Show("Nessuna cassa automatica impostata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            if (!CassaAutomatica.Dispositivo.Permessi(tipo, out string errore))
                MessageBox.Show(errore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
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
