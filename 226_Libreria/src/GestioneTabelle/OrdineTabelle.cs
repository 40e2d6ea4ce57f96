namespace Libreria.GestioneTabelle
{
    /// <summary>
    /// Ordine con cui GestoreTabelle carica le righe di una tabella. Id, Codice e Descrizione
    /// ordinano per quel campo; i nomi in maiuscolo o abbreviati usati dai programmi valgono lo
    /// stesso ordine; ogni altro valore lascia le righe nell'ordine del database.
    /// </summary>
    public enum OrdineTabelle
    {
        Id,
        Codice,
        Descrizione,
        ID = Id,
        Ordinediid = Id,
        CODICE = Codice,
        OrdinePerCodice = Codice,
        DESCRIZIONE = Descrizione,
        DESC = Descrizione,
        Nessuno = 100,
        NessunOrdinamento,
        NessunOrdine,
        None,
        Numerico,
        AlfaNumerico,
        Alfabetico,
        DescrizioneArt,
        DecrizioneDecrescente,
        CODICE_DECRESCENTE,
        TABELLA_DECRESCENTE,
        N_Ordinamento,
        Ordinamento,
        Ordine,
        Si,
    }

    /// <summary>
    /// Dice se GestoreTabelle mette in testa alla lista una riga vuota (SI e i suoi sinonimi) o no.
    /// </summary>
    public enum ValoreNullo
    {
        NO,
        SI,
        No = NO,
        NonAccettato = NO,
        NonPermesso = NO,
        NonAmmessi = NO,
        Vietato = NO,
        Nessuno = NO,
        None = NO,
        NessunValore = NO,
        NoEmpty = NO,
        TuttiSenzaValoreNullo = NO,
        Si = SI,
        SiValoreNullo = SI,
        Accettato = SI,
        Permesso = SI,
        Blank = SI,
        Vuoto = SI,
        Attivo = 100,
        Codice0,
        ConservaValori,
        Considerare,
        NonConsiderare,
        Galleggiante,
        Immissione,
        In,
        MIN,
        NN,
        NoFiltro,
        NonData,
        NonUtilizzato,
        Utilizzato,
        Nullo,
        Ritorno,
        SenzaDescrizione,
        TipoTestoEListVuota,
        Zero,
        arbitrario,
    }
}
