/*
 * Extension-method wrappers that let callers write value.Method(...) for the rounding, adding,
 * subtracting, null-or-zero test and conversion rules of FunzioniNumeriche. Every method except
 * the decimal ToDecimal passes its arguments unchanged to the FunzioniNumeriche method of the same
 * name and returns that result. The rules therefore live only there, and a change to them needs no
 * change here. The class keeps no state, and the overload that runs is chosen at compile time from
 * the static type of the receiver.
 */
namespace Libreria
{
    /// <summary>
    /// Forma di estensione delle regole di FunzioniNumeriche (importo.Arrotonda(2),
    /// totale.AggiungiValore(riga), valore.IsNullOrZero(), valore.ToDecimal(), valore.ToInt()). FunzioniNumeriche resta una classe di metodi semplici perché
    /// le parti la importano con "using static", che non rende visibili i metodi di estensione
    /// come chiamate semplici.
    /// </summary>
    public static class FunzioniNumericheEstensioni
    {
        public static decimal Arrotonda(this decimal valore, int decimali) => FunzioniNumeriche.Arrotonda(valore, decimali);
        public static decimal Arrotonda(this decimal? valore, int decimali) => FunzioniNumeriche.Arrotonda(valore, decimali);

        /// <summary>
        /// A non-nullable decimal receiver needs its own overload because the this parameter of an
        /// extension method accepts only identity, reference or boxing conversions, not the
        /// implicit conversion to decimal?. For the same reason a plain int receiver, which has no
        /// overload here, cannot call AggiungiValore or SottraiValore.
        /// </summary>
        public static decimal? AggiungiValore(this decimal valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);
        public static decimal? AggiungiValore(this decimal? valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);
        public static int? AggiungiValore(this int? valoreorigine, int? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);

        public static decimal? SottraiValore(this decimal valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);
        public static decimal? SottraiValore(this decimal? valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);
        public static int? SottraiValore(this int? valoreorigine, int? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);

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
        public static bool IsNullOrZero(this DateTime valore) => FunzioniNumeriche.IsNullOrZero(valore);
        public static bool IsNullOrZero(this string valore) => FunzioniNumeriche.IsNullOrZero(valore);
        /// <summary>
        /// Fallback for any receiver type without an overload above, such as a plain short or long.
        /// For int?, decimal, string and the other listed types, overload resolution prefers the
        /// non-generic method over this generic one when both match exactly, so this one runs only
        /// for the remaining types.
        /// </summary>
        public static bool IsNullOrZero<T>(this T valore) => FunzioniNumeriche.IsNullOrZero(valore);

        public static decimal ToDecimal(this decimal? valore) => FunzioniNumeriche.ToDecimal(valore);
        /// <summary>
        /// A non-nullable decimal is already the result, so it is returned directly without a call
        /// to FunzioniNumeriche.
        /// </summary>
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
