using System.Text;

namespace Libreria
{
    /// <summary>
    /// Campi di lunghezza fissa per i tracciati dei file (telematici, bancari): ogni funzione
    /// accetta null come stringa vuota e non va mai oltre la fine della stringa.
    /// </summary>
    public static class FunzioniStringhe
    {
        /// <summary>
        /// Il valore allineato a sinistra in un campo di lunghezza fissa: tagliato se più lungo,
        /// completato a destra con il carattere dato (spazio se non dato).
        /// </summary>
        public static string PadRight(string valore, int lunghezza, char carattere = ' ')
        {
            valore ??= string.Empty;
            if (lunghezza <= 0) return string.Empty;
            return valore.Length > lunghezza ? valore.Substring(0, lunghezza) : valore.PadRight(lunghezza, carattere);
        }

        /// <summary>
        /// Un campo vuoto di lunghezza fissa: la lunghezza data del carattere dato (spazio se non dato).
        /// </summary>
        public static string PadRight(int lunghezza, char carattere = ' ')
        {
            return PadRight(string.Empty, lunghezza, carattere);
        }

        /// <summary>
        /// Il valore allineato a destra in un campo di lunghezza fissa: tagliato (tenendo i primi
        /// caratteri) se più lungo, completato a sinistra con il carattere dato (spazio se non dato).
        /// </summary>
        public static string PadLeft(string valore, int lunghezza, char carattere = ' ')
        {
            valore ??= string.Empty;
            if (lunghezza <= 0) return string.Empty;
            return valore.Length > lunghezza ? valore.Substring(0, lunghezza) : valore.PadLeft(lunghezza, carattere);
        }

        /// <summary>
        /// Come string.Substring, ma un inizio oltre la fine dà una stringa vuota e una lunghezza
        /// oltre la fine si ferma alla fine.
        /// </summary>
        public static string SubString(string valore, int inizio, int lunghezza)
        {
            valore ??= string.Empty;
            if (inizio < 0) inizio = 0;
            if (inizio >= valore.Length || lunghezza <= 0) return string.Empty;
            return valore.Substring(inizio, Math.Min(lunghezza, valore.Length - inizio));
        }

        /// <summary>
        /// Scrive nel rigo il valore, allineato a sinistra in un campo di lunghezza fissa, dalla
        /// posizione data (la prima è 1); un rigo più corto viene allungato con spazi.
        /// </summary>
        public static string InserimentoValore(string rigo, string valore, int lunghezza, int posizione)
        {
            rigo ??= string.Empty;
            if (posizione < 1 || lunghezza <= 0) return rigo;
            int inizio = posizione - 1;
            if (rigo.Length < inizio + lunghezza) rigo = rigo.PadRight(inizio + lunghezza);
            return rigo.Substring(0, inizio) + PadRight(valore, lunghezza) + rigo.Substring(inizio + lunghezza);
        }

        /// <summary>
        /// I caratteri del valore separati da uno spazio, per scriverli uno per casella nei
        /// moduli stampati: "123" dà "1 2 3".
        /// </summary>
        public static string StringaAlternata(string valore)
        {
            if (string.IsNullOrEmpty(valore)) return string.Empty;
            var sb = new StringBuilder();
            foreach (char c in valore)
            {
                if (sb.Length > 0) sb.Append(' ');
                sb.Append(c);
            }
            return sb.ToString();
        }
    }
}
