namespace Main.Model
{
    /// <summary>
    /// Voce del menu (tabmenu) con il programma che apre: l'assembly, il suo percorso e il tipo di
    /// richiamo (TipoRichiamo vale per i programmi senza cartella).
    /// </summary>
    public class ZENRELORMenu
    {
        public int Id { get; set; }
        public int IdModulo { get; set; }
        public int IdParent { get; set; }
        public int IdProgramma { get; set; }
        public int Ordine { get; set; }
        public string Descrizione { get; set; }
        public string Icona { get; set; }
        public string Tooltip { get; set; }
        public string NomeAssembly { get; set; }
        public string PathAssembly { get; set; }
        public bool TipoRichiamo { get; set; }
        public bool Separatore { get; set; }
    }

    /// <summary>Abilitazione di una voce del menu (Id della voce) per un profilo.</summary>
    public class ZENRELORMenuProfilo
    {
        public int Id { get; set; }
        public int IdProfilo { get; set; }
        public bool? Abilitato { get; set; }
    }

    /// <summary>Modulo concesso al profilo dell'utente.</summary>
    public class ZENRELORModuliProfili
    {
        public int Id { get; set; }
        public string Sigla { get; set; }
        public string Descrizione { get; set; }
        public string Icona { get; set; }
    }
}
