namespace Libreria
{
    /// <summary>
    /// Le forme di estensione (valore.IsNullOrZero(), valore.ToDecimal(), valore.ToInt()) delle
    /// funzioni di FunzioniNumeriche, per i tipi su cui i programmi le chiamano.
    /// </summary>
    public static class Estensioni
    {
        public static bool IsNullOrZero(this int? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this int valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this decimal valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this byte valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this TimeSpan? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this short? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this long? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this byte? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this decimal? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this double? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this DateTime? valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this string valore) => FunzioniNumeriche.IsNullOrZero(valore);

        public static decimal ToDecimal(this decimal? valore) => FunzioniNumeriche.ToDecimal(valore);
        public static decimal ToDecimal(this decimal valore) => valore;
        public static decimal ToDecimal(this int? valore) => FunzioniNumeriche.ToDecimal(valore);
        public static decimal ToDecimal(this short? valore) => FunzioniNumeriche.ToDecimal(valore);
        public static decimal ToDecimal(this long? valore) => FunzioniNumeriche.ToDecimal(valore);
        public static decimal ToDecimal(this double? valore) => FunzioniNumeriche.ToDecimal(valore);
        public static decimal ToDecimal(this string valore) => FunzioniNumeriche.ToDecimal(valore);

        public static int ToInt(this int? valore) => FunzioniNumeriche.ToInt(valore);
        public static int ToInt(this short? valore) => FunzioniNumeriche.ToInt(valore);
        public static int ToInt(this byte? valore) => FunzioniNumeriche.ToInt(valore);
        public static int ToInt(this decimal? valore) => FunzioniNumeriche.ToInt(valore);
        public static int ToInt(this string valore) => FunzioniNumeriche.ToInt(valore);
    }
}
