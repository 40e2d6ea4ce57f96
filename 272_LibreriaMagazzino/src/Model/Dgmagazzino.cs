/*
 * Flat settings record with no logic and no change notification. It holds decimal-digit counts,
 * EAN13 barcode bytes, article counter options, causale ids, many sw switches and the Bilancia
 * barcode fields. Every setting except Id is nullable, so null, false and zero are three separate
 * states. Any reader must decide how to treat an unset value, for example by testing a bool? with
 * == true.
 */
namespace LibreriaMagazzino.Model
{
    public class Dgmagazzino
        {
            public int Id { get; set; }
            public string CodiceIvaArticoli { get; set; }
            /// <summary>
            /// Digit counts are byte?, so a set value ranges 0 to 255; CifreDecimaliPrezzoIvato and
            /// CifreDecimaliValoriAccise further down use the same form.
            /// </summary>
            public byte? CifreDecimaliQuantita { get; set; }
            public byte? CifreDecimaliPrezzo { get; set; }
            public decimal? ValoreAccise { get; set; }
            /// <summary>
            /// Five byte? values, one for each named part of an EAN-13 code, which has 13 digits in
            /// all; the class itself does not relate them to one another.
            /// </summary>
            public byte? BarCodeEAN13Prefisso { get; set; }
            public byte? BarCodeEAN13Produttore { get; set; }
            public byte? BarCodeEAN13Taglia { get; set; }
            public byte? BarCodeEAN13Variante { get; set; }
            public byte? BarCodeEAN13Colore { get; set; }
            public bool? UtilizzoSezionali { get; set; }
            public short? AnnoUltimaChiusura { get; set; }
            public string TipoCostoUltimoVisualizzato { get; set; }
            public string CodificaCostoUltimo { get; set; }
            public bool? swAggiornaPrezziNetti { get; set; }
            public string CostoUltimoPrezzoArticolo { get; set; }
            /// <summary>
            /// Counter settings are a switch, an int? digit count, a suffix string and two further
            /// switches; an unset switch reads as null, not false.
            /// </summary>
            public bool? swAttivazioneContatoreArticoli { get; set; }
            public int? NrCifreContatoreArticoli { get; set; }
            public string SuffissoContatoreArticoli { get; set; }
            public bool? swProduttoreContatoreArticoli { get; set; }
            public bool? swGruppoMerceContatoreArticoli { get; set; }
            public bool? swStampadescrizioneAggiuntivaArticoliDoc { get; set; }
            public string PasswordFido { get; set; }
            /// <summary>
            /// Causale and document ids are int? and stay null until set.
            /// </summary>
            public int? IdCausalePresentazioneDistinta { get; set; }
            public int? IdCausaleIncassoDistinta { get; set; }
            public int? IdCausaleAccreditoDistinta { get; set; }
            public int? IdCausaleInsolutoEfetto { get; set; }
            public int? IdDocumentoVenditaBanco { get; set; }
            public bool? swVenditaBancoPrimaIncasso { get; set; }
            public bool? swVuotiSenzaDestinazioni { get; set; }
            public bool? swBloccoArticoliFineUtilizzo { get; set; }
            public byte? CifreDecimaliPrezzoIvato { get; set; }
            public bool? swStampaLocalitaFrazioneDocumenti { get; set; }
            public string StampaReferenteDocumenti { get; set; }
            public bool? swArticoloPrezzoIvato { get; set; }
            public bool? swVenditaBancoArticoli { get; set; }
            public bool? swScontoAccise { get; set; }
            public string CodiceIvaEsenzioneAccise { get; set; }
            public byte? CifreDecimaliValoriAccise { get; set; }
            public bool? swPresenzaDepositoPredefinito { get; set; }
            public bool? swUltimoPrezzoVendita { get; set; }
            public bool? swLottiChiusuraCarico { get; set; }
            public bool? swLottoAutomatico { get; set; }
            public bool? swStampaEtichetteArticolo { get; set; }
            public bool? swBarcodeCaricoLotti { get; set; }
            public string SchemaRid { get; set; }
            public string TipologiaAddebitoRid { get; set; }
            public bool? AppAziendaswDDT { get; set; }
            public bool? swAutomatismoBollo { get; set; }
            public string CodiceIvaBollo { get; set; }
            public bool? swRicercaAvanzataArticoli { get; set; }
            public bool? swVisualizzazioneMovimentoDaOggi { get; set; }
            public bool? swDestinazioniFE { get; set; }
            public int? NrGiorniAvvisoScadenze { get; set; }

            /// <summary>
            /// Position and length pairs for the barcode and the price; because each value is int?,
            /// code using a pair has to check both for a value.
            /// </summary>
            public int? BilanciaPosizioneBarcode { get; set; }
            public int? BilanciaLunghezzaBarcode { get; set; }
            public string BilanciaSuffissoBarcode { get; set; }
            public int? BilanciaPosizionePrezzo { get; set; }
            public int? BilanciaLunghezzaPrezzo { get; set; }
            public bool? swVBRitornoDocumento { get; set; }
            public bool? swArrotondamentoPrezzoIvato { get; set; }

        }
}
