namespace Libreria
{
    /// <summary>
    /// Forma di estensione di GestioneDB.CopiaProprieta (origine.CopiaProprieta(destinazione)) e
    /// di GestioneDB.Salvadati (context.Salvadati()).
    /// GestioneDB resta una classe di metodi semplici perché le parti la importano con
    /// "using static", che non rende visibili i metodi di estensione come chiamate semplici.
    /// </summary>
    public static class GestioneDBEstensioni
    {
        public static TDestinazione CopiaProprieta<TOrigine, TDestinazione>(this TOrigine origine, TDestinazione destinazione) => GestioneDB.CopiaProprieta(origine, destinazione);
        public static TDestinazione CopiaProprieta<TOrigine, TDestinazione>(this TOrigine origine, TDestinazione destinazione, bool escludiid) => GestioneDB.CopiaProprieta(origine, destinazione, escludiid);
        public static bool Salvadati(this Microsoft.EntityFrameworkCore.DbContext context) => GestioneDB.Salvadati(context);
    }
}
