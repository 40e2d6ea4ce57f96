using Libreria;


namespace LibreriaContabilita.Model
{
    /// <summary>
    /// VAT code. It has no numeric Id; Codice is the only identifying field shown. Per the remark
    /// on IvaIndetraibile, the remaining rate is Aliquota − IvaIndetraibile − CostoIndetraibile.
    /// Example: 22 − 10 − 2 = 10.
    /// </summary>
    public class Codiciiva
    {
        /// <summary>
        /// Text code. Modellicontabiliiva.CodiceIva refers to it by this value.
        /// </summary>
        public string Codice { get; set; }

        public string Descrizione { get; set; }

        /// <summary>
        /// Aliquota Decimale.Se non codici natura c'e' aliquota comunque c'e' (0 o 0,01)
        /// </summary>
        public decimal? Aliquota { get; set; }

        /// <summary>
        /// Codice carattere richiesto per le righe di stampa
        /// </summary>
        public string ArticoloEsenzione { get; set; }

        /// <summary>
        /// Decimale: aliquota IVA indetraibile ipotizzabile tra 0 e 100,per codici IVA con Aliquota e COD.NATURA VUOTI ho Iva indetr = 0 e Iva Deducib = Aliquota
        /// </summary>
        public decimal? IvaIndetraibile { get; set; } /* Remanent = aliquota - IvaIndetraibile - CostoIndetraibile */

        /// <summary>
        /// Decimale: =(100-IvaIndetraibile)*IndetraCosto-IndetraIva
        /// </summary>
        public decimal? CostoIndetraibile { get; set; }

        /// <summary>
        /// Non accessibile ma fondamentale per la corretta prorata da applicare su alcune righe del prorata
        /// </summary>
        public int? NumeroContropartita { get; set; }

        /// <summary>
        /// Ventilazione Natura (Cod.Natura IVA Interno/Extra vuoti ed aliq diversa da 0)
        /// </summary>
        public bool Ventilazione { get; set; }

        /// <summary>
        /// swprorata: Accesa blocco la scrittura di righe dipendenti dal prorata anche se su sezionale ventilazione/prorata indetraibile
        /// </summary>
        public bool CalcoloProRata { get; set; }

        /// <summary>
        /// Ven/Acq N3: Accesa carica autofattura per reverse-charge anche su righe prorata o ventilazione
        /// </summary>
        public bool AutofatturaReverseCharge { get; set; }


        /// <summary>
        /// codici con decimali
        /// </summary>
        public byte? TipoOperazione { get; set; }

        /// <summary>
        /// Intrastat
        /// </summary>
        public string TipoIntrastat { get; set; }

        /// <summary>
        /// Primo grafico
        /// </summary>
        public byte? PlafondAcquisti { get; set; }

        /// <summary>
        /// Primo grafico
        /// </summary>
        public byte? PlafondVendite { get; set; }

        /// <summary>
        /// Secondo grafico
        /// </summary>
        public byte? ComunicazioneDatiIvaVendite { get; set; }

        /// <summary>
        /// Nullable byte like the other reporting fields: null means not set, while 0 is a valid
        /// stored value.
        /// </summary>
        public byte? ComunicazioneDatiIvaAcquisti { get; set; }

        /// <summary>
        /// Richiesta rimborso trimestrale
        /// </summary>
        public byte? RimborsoCreditoTrimestrale { get; set; }

        /// <summary>
        /// Codici con decimali
        /// </summary>
        public string AgenziaViaggi { get; set; }

        /// <summary>
        /// !!! se Ven o Acq Ordinari(Cod.Natura=vuoto)!!!se D risolve da se poi al salvataggio mette 1 se in scrittura su plafond vendite/acquisti ed e' transito con swScriviDatiIVAFatture acceso.
        /// </summary>
        public string BeniUsati { get; set; }

        /// <summary>
        /// !!! se Ven o Acq Ordinari(Cod.Natura=vuoto)!!!se D risolve da se poi al salvataggio mette 1 se in scrittura su plafond vendite/acquisti ed e' transito con swScriviDatiIVAFatture acceso. calcolata in caso di D.
        /// </summary>
        public byte? PercentualeBeniUsati { get; set; }


        /// <summary>
        /// !!!!! se IVA N6 default 8.3!!!
        /// </summary>
        public decimal? AgricolturaCompensazione { get; set; }

        /// <summary>
        /// !!IVA N6 e' settato a 1
        /// </summary>
        public bool? AgricolturaIvaTeorica { get; set; }

        /// <summary>
        /// Nella stampa dei codici iva orizzontale a doppia colonna serve per capire quali codici vanno su una colonna e quali su un'altra. Se vuoto metto 1.
        /// </summary>
        public string DescrizioneStampa { get; set; }

        /// <summary>
        /// 1..22:Ordine setting su codici iva per ordinamento righe Acquisti/Vendite su sezionale Iva Corrispettivi.NP null è 0.
        /// Ordine non permanente in quanto ordine preso dalla tabella dei sezionali.Se tipo sezionale Rateo/R.Attivo ordine fittizio 1.
        /// Con questo tipo di ordinamento non si manda in errore la chiusura corrispettivi e non si mescolano le righe di c/1 e c/2
        /// </summary>
        public short? OrdineGestioneCorrispettivi { get; set; }

        /// <summary>
        ///  Corrispettivi
        /// </summary>
        public bool? swCorrispettiviVentilazione { get; set; }

        /// <summary>
        /// Settato a 1 se iva Teorica
        /// </summary>
        public bool? Precaricato { get; set; }

        /// <summary>
        /// Ritenuta
        /// </summary>
        public bool? swCalcoloRitenuta { get; set; }

        /// <summary>
        /// Vale 1 per 5,10,22,4
        /// </summary>
        public int? RepartoRegistratoreCassa { get; set; }

        /// <summary>
        /// Free text with no check here. Per the notes above, an empty Natura marks ordinary codes,
        /// so null and empty may need the same handling.
        /// </summary>
        public string Natura { get; set; }

        /// <summary>
        /// Non-nullable, so it defaults to false when not loaded.
        /// </summary>
        public bool swAppoggio { get; set; }

        /// <summary>
        /// Nullable, unlike swAppoggio. Null must be handled separately from false.
        /// </summary>
        public bool? swContributoCassa { get; set; }

        /// <summary>
        /// Free text with no length or format check in this class.
        /// </summary>
        public string RiferimentoNormativo { get; set; }

    }
}
