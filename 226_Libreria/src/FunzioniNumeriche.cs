using System;
using System.Globalization;

namespace Libreria
{
    /// <summary>
    /// Regole numeriche comuni: arrotondamento, somme e differenze che tollerano i valori mancanti,
    /// confronti, conversioni e importi in lettere. Le stesse regole si chiamano anche come metodi
    /// di estensione (valore.Arrotonda(2)) tramite FunzioniNumericheEstensioni.
    /// </summary>
    public static class FunzioniNumeriche
    {
        #region Arrotondamento

        /// <summary>Arrotonda alle cifre decimali indicate; la metà va lontano dallo zero (2,345 → 2,35).</summary>
        public static decimal Arrotonda(decimal valore, int decimali)
        {
            return Math.Round(valore, decimali, MidpointRounding.AwayFromZero);
        }

        /// <summary>Come sopra; un valore mancante vale zero.</summary>
        public static decimal Arrotonda(decimal? valore, int decimali)
        {
            return Arrotonda(valore ?? 0, decimali);
        }

        #endregion

        #region Somme e differenze

        /// <summary>
        /// Aggiunge valoreinsomma a valoreorigine. Un addendo mancante lascia l'origine com'è,
        /// anche se mancante; un'origine mancante con un addendo presente vale zero.
        /// </summary>
        public static decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
                valoreorigine = (valoreorigine ?? 0) + valoreinsomma.Value;
            return valoreorigine;
        }

        /// <summary>Stessa regola dei valori mancanti, per gli interi.</summary>
        public static int? AggiungiValore(int? valoreorigine, int? valoreinsomma)
        {
            if (valoreinsomma != null)
                valoreorigine = (valoreorigine ?? 0) + valoreinsomma.Value;
            return valoreorigine;
        }

        /// <summary>
        /// Sottrae valoreinsomma da valoreorigine con le regole di AggiungiValore: un'origine
        /// mancante meno 5 dà -5, un sottraendo mancante lascia l'origine com'è.
        /// </summary>
        public static decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
                valoreorigine = (valoreorigine ?? 0) - valoreinsomma.Value;
            return valoreorigine;
        }

        /// <summary>Stessa regola, per gli interi.</summary>
        public static int? SottraiValore(int? valoreorigine, int? valoreinsomma)
        {
            if (valoreinsomma != null)
                valoreorigine = (valoreorigine ?? 0) - valoreinsomma.Value;
            return valoreorigine;
        }

        #endregion

        #region Confronti e conversioni

        /// <summary>-1, 0 o 1 secondo che il primo valore sia minore, uguale o maggiore del secondo; un valore mancante vale zero.</summary>
        public static int Confronta(decimal? valore1, decimal? valore2)
        {
            return Math.Sign((valore1 ?? 0).CompareTo(valore2 ?? 0));
        }

        /// <summary>
        /// Vero se il valore manca o vale zero: numeri a zero, date a DateTime.MinValue, durate a
        /// zero, stringhe vuote o che valgono zero, false, enumerati a zero.
        /// </summary>
        public static bool IsNullOrZero<T>(T valore)
        {
            switch ((object)valore)
            {
                case null:
                    return true;
                case string s:
                    return string.IsNullOrWhiteSpace(s) || (decimal.TryParse(s, out decimal numero) && numero == 0);
                case DateTime d:
                    return d == DateTime.MinValue;
                case TimeSpan t:
                    return t == TimeSpan.Zero;
                case bool b:
                    return !b;
                case Enum e:
                    return Convert.ToInt64(e) == 0;
                case IConvertible c:
                    try
                    {
                        return c.ToDecimal(CultureInfo.InvariantCulture) == 0;
                    }
                    catch (Exception)
                    {
                        return false;
                    }
                default:
                    return false;
            }
        }

        /// <summary>Il valore come decimal; mancante o non numerico vale zero.</summary>
        public static decimal ToDecimal(object valore)
        {
            switch (valore)
            {
                case null:
                    return 0;
                case string s:
                    return decimal.TryParse(s, out decimal numero) ? numero : 0;
                case IConvertible c:
                    try
                    {
                        return c.ToDecimal(CultureInfo.InvariantCulture);
                    }
                    catch (Exception)
                    {
                        return 0;
                    }
                default:
                    return 0;
            }
        }

        /// <summary>Il valore come int (i decimali si troncano); mancante o non numerico vale zero.</summary>
        public static int ToInt(object valore)
        {
            switch (valore)
            {
                case null:
                    return 0;
                case string s:
                    return int.TryParse(s, out int numero) ? numero : 0;
                case IConvertible c:
                    try
                    {
                        return (int)c.ToDecimal(CultureInfo.InvariantCulture);
                    }
                    catch (Exception)
                    {
                        return 0;
                    }
                default:
                    return 0;
            }
        }

        /// <summary>Vero se il testo è un numero.</summary>
        public static bool IsNumeric(string valore)
        {
            return !string.IsNullOrWhiteSpace(valore) && decimal.TryParse(valore, NumberStyles.Number, CultureInfo.CurrentCulture, out _);
        }

        #endregion

        #region Importi in lettere

        private static readonly string[] unita = { "zero", "uno", "due", "tre", "quattro", "cinque", "sei", "sette", "otto", "nove",
                                                   "dieci", "undici", "dodici", "tredici", "quattordici", "quindici", "sedici", "diciassette", "diciotto", "diciannove" };
        private static readonly string[] decine = { "", "", "venti", "trenta", "quaranta", "cinquanta", "sessanta", "settanta", "ottanta", "novanta" };

        /// <summary>
        /// L'importo in lettere come si scrive sugli assegni: la parte intera in parole e i
        /// centesimi in cifre, per esempio 1.234,56 → "milleduecentotrentaquattro/56".
        /// </summary>
        public static string CifreInLettere(decimal importo)
        {
            importo = Arrotonda(Math.Abs(importo), 2);
            long interi = (long)Math.Truncate(importo);
            int centesimi = (int)((importo - interi) * 100);
            return NumeroInLettere(interi) + "/" + centesimi.ToString("00");
        }

        private static string NumeroInLettere(long numero)
        {
            if (numero < 1000)
                return numero == 0 ? unita[0] : CentinaiaInLettere((int)numero);

            string testo = string.Empty;
            long miliardi = numero / 1000000000;
            long milioni = numero / 1000000 % 1000;
            long migliaia = numero / 1000 % 1000;
            int resto = (int)(numero % 1000);

            if (miliardi > 0)
                testo += miliardi == 1 ? "unmiliardo" : NumeroInLettere(miliardi) + "miliardi";
            if (milioni > 0)
                testo += milioni == 1 ? "unmilione" : CentinaiaInLettere((int)milioni) + "milioni";
            if (migliaia > 0)
                testo += migliaia == 1 ? "mille" : CentinaiaInLettere((int)migliaia) + "mila";
            if (resto > 0)
                testo += CentinaiaInLettere(resto);
            return testo;
        }

        private static string CentinaiaInLettere(int numero)
        {
            int centinaia = numero / 100;
            int resto = numero % 100;
            string testo = centinaia == 0 ? string.Empty : (centinaia == 1 ? "cento" : unita[centinaia] + "cento");
            if (resto == 0)
                return testo;
            string decina;
            if (resto < 20)
                decina = unita[resto];
            else
            {
                decina = decine[resto / 10];
                int u = resto % 10;
                // Davanti a "uno" e "otto" la decina perde la vocale finale: ventuno, trentotto.
                if (u == 1 || u == 8)
                    decina = decina.Substring(0, decina.Length - 1);
                if (u > 0)
                    decina += unita[u];
            }
            // "cento" davanti a "otto" e "ottanta" perde la "o": centottanta, centotto.
            if (testo.Length > 0 && decina.StartsWith("o"))
                testo = testo.Substring(0, testo.Length - 1);
            return testo + decina;
        }

        #endregion
    }
}
