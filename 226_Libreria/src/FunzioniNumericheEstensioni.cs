namespace Libreria
{
    /// <summary>
    /// Forma di estensione delle regole di FunzioniNumeriche (importo.Arrotonda(2),
    /// totale.AggiungiValore(riga)). FunzioniNumeriche resta una classe di metodi semplici perché
    /// le parti la importano con "using static", che non rende visibili i metodi di estensione
    /// come chiamate semplici.
    /// </summary>
    public static class FunzioniNumericheEstensioni
    {
        public static decimal Arrotonda(this decimal valore, int decimali) => FunzioniNumeriche.Arrotonda(valore, decimali);
        public static decimal Arrotonda(this decimal? valore, int decimali) => FunzioniNumeriche.Arrotonda(valore, decimali);

        public static decimal? AggiungiValore(this decimal valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);
        public static decimal? AggiungiValore(this decimal? valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);
        public static int? AggiungiValore(this int? valoreorigine, int? valoreinsomma) => FunzioniNumeriche.AggiungiValore(valoreorigine, valoreinsomma);

        public static decimal? SottraiValore(this decimal valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);
        public static decimal? SottraiValore(this decimal? valoreorigine, decimal? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);
        public static int? SottraiValore(this int? valoreorigine, int? valoreinsomma) => FunzioniNumeriche.SottraiValore(valoreorigine, valoreinsomma);
    }
}
