namespace LibreriaPaghe.CalcolaMinimi
{
    public enum TipoValori
    {
        Orario,
        Giornaliero,
        Mensile,
        Nullo
    }
    /// <summary>
    /// This is a separate enum from LibreriaPaghe.TipoCalcolo and picks lookup by activity or by
    /// grade.
    /// </summary>
    public enum TipoCalcolo
    {
        Attivita,
        Livello,
        // Come Attivita (dalla variante del rapporto): la paga che l'edilizia denuncia alla cassa.
        PerEdiliziaPagato,
        // The payslip's lookups: all by the employment variant's Id, as Attivita.
        Minimi = Attivita,
        Cedolino = Attivita,
        RetribuzioneCassaEdile = Attivita
    }
}
