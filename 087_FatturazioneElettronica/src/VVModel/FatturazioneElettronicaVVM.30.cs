/*
 * Finds the customer/supplier record that matches the counterparty of an imported electronic
 * invoice, and when none matches it either creates one or lets the user pick one. The method reads
 * only the deserialized invoice object selected by FormatoXml and VersioneXml: Fe12Import to
 * Fe123Import for ORD, Fes10Import to Fes102Import for SEM. It takes the counterparty from
 * CedentePrestatore or CessionarioCommittente, depending on TipoFatture and, for "V", on the
 * header. Matching tries the VAT number, then the fiscal code, then a unique case-insensitive name
 * in ListaClifor. With no match it saves a new anagrafica, a client/supplier and, on ORD paths,
 * 770 data, or opens a search window, and the result ends up in CliforFE.
 */
using System.Linq;
using Libreria;

namespace FatturazioneElettronica.VVModel;

public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
{
    /// <summary>
    /// Before calling, TipoFatture, FormatoXml and VersioneXml must be set and the matching import
    /// object loaded, because that object is dereferenced without a null check. The method writes
    /// CliforFE, CliforImport and PartitaIVAImport. On the creation path it also writes
    /// RegimeFiscale, IdSettoreImport, DataDocumentoImport, NumeroDocumentoImport, ListaAnagrafica
    /// and ListaClifor. It can show a MessageBox and modal WPF windows, so it has to run on the WPF
    /// UI thread. In this method only the creation stage calls the save methods, and CliforFE is
    /// assigned after every save of that stage.
    /// </summary>
    private void RicercaCliforImport()
    {
        // bdx is set to 100 once and only read after that. Each 770 record built on the ORD
        // creation paths copies it into BaseImponibile, eight assignments in all across the "A"
        // and "V" cases, so changing it here changes every one of them.
        int bdx = (int)100;
        // CliforFE and PartitaIVAImport are both cleared first, so values from the previously
        // imported invoice never carry over into this one. PartitaIVAImport stays empty when the
        // invoice has no IdFiscaleIVA or bridator IdCodice is "00000000000".
        this.CliforFE = null;
        this.PartitaIVAImport = string.Empty;
        // In the "A" branch every case takes the counterparty from CedentePrestatore, with no test
        // of SoggettoEmittente or of TipoDocumentoXml. A TipoFatture other than "A" or "V" skips
        // both search branches. CliforFE then stays null, and the method goes straight on to the
        // name fallback and the create-or-search step.
        if (this.TipoFatture == "A")
        {
            // ORD and SEM are separate generated class trees, so every version case has bridator own
            // property paths. A change to the matching rules has to be repeated in each case.
            switch (this.FormatoXml)
            {
                // ORD classes nest the identifiers under CedentePrestatore.DatiAnagrafici, and the
                // name under DatiAnagrafici.Anagrafica.Items. A FormatoXml that is neither ORD nor
                // SEM matches no case, and the invoice is handled as if nothing had matched.
                case "ORD":
                    // Four ORD versions are handled here. Any other VersioneXml falls through this
                    // inner switch without assigning CliforFE, CliforImport or PartitaIVAImport,
                    // and the outer break then ends the ORD case.
                    switch (this.VersioneXml)
                    {
                        // The order for v1.2 is: VAT number first, then the fiscal code only when
                        // the VAT lookup found nothing, and then the name. The name is copied into
                        // CliforImport whatever the lookups found, because the name fallback and
                        // the creation prompt further down both read CliforImport.
                        case "v1.2":
                            {
                                // IdFiscaleIVA can be null, so this test guards the IdCodice reads
                                // below. The zero test compares the raw IdCodice. The lookup
                                // compares the trimmed IdCodice with each stored PartitaIva using
                                // ordinal, case-sensitive equality. FirstOrDefault returns the
                                // first hit in ListaClifor order, so when two records share a VAT
                                // number the earlier entry wins.
                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                }
                                // The fiscal-code lookup runs only when the VAT step left CliforFE
                                // null and CodiceFiscale is non-empty, so a VAT match is never
                                // replaced by a fiscal-code match. Worked example: IdCodice
                                // "12345678901" with no such PartitaIva in ListaClifor leaves
                                // CliforFE null. The header's CodiceFiscale is then trimmed and
                                // compared with each stored CodiceFiscale.
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                {
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                }
                                // A Count() of exactly 1 copies the single item. Any other count
                                // joins items 0 and 1 with one space, in that order. For items "X"
                                // and "Y" CliforImport becomes "X Y". The creation paths further
                                // down build RagionprineVane from item 1 first ("Y X"), and the
                                // name fallback compares those strings as they are.
                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                }
                                else
                                {
                                    // The two items are joined without trimming. The name fallback
                                    // later trims only the ends of the whole string. Worked
                                    // example: items " X " and "Y" give " X  Y", which compares as
                                    // "X  Y" with the inner double space kept.
                                    this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // PartitaIVAImport receives the raw IdCodice, spaces included,
                                // while the lookup above used the trimmed value. When CliforFE was
                                // found through the fiscal code and the header has no
                                // IdFiscaleIVA, PartitaIVAImport stays empty even though a record
                                // matched.
                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.PartitaIVAImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.2.1 runs the v1.2 steps on Fe121Import. Only the generated type
                        // differs, so the VAT, fiscal-code and name rules are the same, and so are
                        // the untrimmed zero tests.
                        case "v1.2.1":
                            {
                                // Fe121Import is the only import object read in this case. The
                                // other import properties are not touched, whatever they hold.
                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                {
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                }
                                // The name rule is the one used for v1.2: exactly one item is
                                // copied as it is, and any other count joins item 0 and item 1
                                // with a space into CliforImport.
                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // Only a present IdFiscaleIVA whose raw IdCodice is not eleven
                                // zeros sets PartitaIVAImport. Otherwise it keeps the empty value
                                // assigned at the top of the method.
                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.PartitaIVAImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.2.2 repeats the same sequence on Fe122Import. A miss in either lookup
                        // writes null into CliforFE through FirstOrDefault, which matches the
                        // cleared starting value, so the later null tests still see "not found".
                        case "v1.2.2":
                            {
                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                {
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                }
                                // The Items array of Fe122Import's Anagrafica decides the display
                                // name in the same way as in the earlier versions. The result goes
                                // only into CliforImport; no record is written here.
                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.PartitaIVAImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.2.3 is the last ORD version handled. Supporting a further version
                        // means adding a case here, in the "V" ORD switch, in the regime switch
                        // and in both creation switches, each one written against its own import
                        // object.
                        case "v1.2.3":
                            {
                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                {
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                }
                                // The name is taken from Fe123Import's Anagrafica.Items with the
                                // same one-item or two-item rule as the other ORD versions.
                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
                                        this.PartitaIVAImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                    }
                    break;
                // SEM classes expose IdFiscaleIVA, CodiceFiscale and Items directly on
                // CedentePrestatore, with no DatiAnagrafici or Anagrafica level. Here the zero
                // tests compare trimmed values, unlike the ORD cases of this branch.
                case "SEM":
                    // Three SEM versions are handled. Any other VersioneXml leaves CliforFE null
                    // and PartitaIVAImport empty, and reaches the name fallback.
                    switch (this.VersioneXml)
                    {
                        case "v1.0":
                            {
                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    // Because this zero test trims first, an IdCodice of eleven
                                    // zeros padded with spaces is also skipped, and no VAT lookup
                                    // runs for it.
                                    if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim());
                                }
                                // The CodiceFiscale zero test is trimmed in SEM. The lookup
                                // compares the trimmed header value with the stored CodiceFiscale
                                // exactly as stored, so a stored value with surrounding spaces
                                // would not match.
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                {
                                    if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim());
                                }
                                // In SEM, Items sits directly on CedentePrestatore. One item gives
                                // the name as it is; any other count joins items 0 and 1 with a
                                // space.
                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                }
                                // As in ORD, PartitaIVAImport receives the untrimmed IdCodice,
                                // even though the zero test just above used the trimmed one.
                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.0.1 applies the v1.0 steps to Fes101Import, with the same trimmed
                        // zero tests and the same name rule.
                        case "v1.0.1":
                            {
                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim());
                                }
                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                }
                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.0.2 applies the same steps to Fes102Import. This is the last SEM
                        // version known to the "A" branch.
                        case "v1.0.2":
                            {
                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim());
                                }
                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                }
                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                    }
                    break;
            }
        }
        // The "V" branch is a separate if, not an else, and at most one of the two branches runs
        // because TipoFatture is compared with different values. In this branch the ORD cases
        // choose between CedentePrestatore and CessionarioCommittente for each invoice, while the
        // SEM cases always use CessionarioCommittente.
        if (this.TipoFatture == "V")
        {
            switch (this.FormatoXml)
            {
                // ORD sales invoices can be matched on either party. Which one is used depends on
                // the header test in each version case below.
                case "ORD":
                    // As in the "A" branch, only the four ORD versions are listed. An unlisted
                    // VersioneXml leaves CliforFE null and PartitaIVAImport empty.
                    switch (this.VersioneXml)
                    {
                        case "v1.2":
                            {
                                // The CedentePrestatore is used only when SoggettoEmittente is
                                // "CC", TipoDocumentoXml is one of the five listed codes, and
                                // swConservazione is false. Worked example: "CC" with TD17 and
                                // swConservazione false matches the CedentePrestatore. The same
                                // invoice with TD04, or with swConservazione true, matches the
                                // CessionarioCommittente instead.
                                if ((this.Fe12Import.FatturaElettronicaHeader.SoggettoEmittente == "CC") && (this.TipoDocumentoXml == "TD01" || this.TipoDocumentoXml == "TD16" || this.TipoDocumentoXml == "TD17" || this.TipoDocumentoXml == "TD18" || this.TipoDocumentoXml == "TD19") && !swConservazione)
                                {
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        // In this branch the IdCodice zero test is trimmed, but
                                        // the CodiceFiscale zero test a few lines down compares
                                        // the raw value.
                                        if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    // The fiscal code is tried only when the VAT step found
                                    // nothing. As everywhere else, the trimmed header value is
                                    // compared with the stored CodiceFiscale as stored.
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    // CliforImport here comes from the CedentePrestatore's name.
                                    // It is the text shown in the creation prompt when nothing
                                    // matches.
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    // PartitaIVAImport is the CedentePrestatore's raw IdCodice, so
                                    // for these "CC" documents it holds the seller side's VAT
                                    // number.
                                    if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                else
                                {
                                    // Every other v1.2 sales invoice is matched on the
                                    // CessionarioCommittente, including a "CC" one when
                                    // swConservazione is set. The steps and their order are the
                                    // same as for the CedentePrestatore just above.
                                    if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    // The name for CliforImport is taken from the
                                    // CessionarioCommittente's Anagrafica.Items with the one-item
                                    // or two-item rule.
                                    if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    // PartitaIVAImport follows the party that was searched, here
                                    // the CessionarioCommittente, and stays empty without a usable
                                    // IdFiscaleIVA.
                                    if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                break;
                            }
                        // The Fe121Import case repeats both halves of the v1.2 logic. The "CC"
                        // value and the five document types are written out again here, so
                        // changing that rule means changing it in all four ORD versions.
                        case "v1.2.1":
                            {
                                // This is the same party test as in v1.2, read from Fe121Import's
                                // header. TipoDocumentoXml and swConservazione come from the view
                                // model, not from the import object.
                                if ((this.Fe121Import.FatturaElettronicaHeader.SoggettoEmittente == "CC") && (this.TipoDocumentoXml == "TD01" || this.TipoDocumentoXml == "TD16" || this.TipoDocumentoXml == "TD17" || this.TipoDocumentoXml == "TD18" || this.TipoDocumentoXml == "TD19") && !swConservazione)
                                {
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                else
                                {
                                    // This fallback party is used for every v1.2.1 sales invoice
                                    // that fails the test above.
                                    if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                break;
                            }
                        // v1.2.2 applies the same two-party rule to Fe122Import.
                        case "v1.2.2":
                            {
                                // The party test for Fe122Import; only a "CC" issuer with one of
                                // the five listed types, outside conservation, switches the search
                                // to the CedentePrestatore.
                                if ((this.Fe122Import.FatturaElettronicaHeader.SoggettoEmittente == "CC") && (this.TipoDocumentoXml == "TD01" || this.TipoDocumentoXml == "TD16" || this.TipoDocumentoXml == "TD17" || this.TipoDocumentoXml == "TD18" || this.TipoDocumentoXml == "TD19") && !swConservazione)
                                {
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                else
                                {
                                    // The CessionarioCommittente path for v1.2.2: VAT first, then
                                    // the fiscal code, then the name, then PartitaIVAImport.
                                    if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                break;
                            }
                        // v1.2.3 applies the same two-party rule to Fe123Import. It is the last
                        // ORD version known to the "V" search.
                        case "v1.2.3":
                            {
                                // The party test for Fe123Import, written out identically to the
                                // other three versions.
                                if ((this.Fe123Import.FatturaElettronicaHeader.SoggettoEmittente == "CC") && (this.TipoDocumentoXml == "TD01" || this.TipoDocumentoXml == "TD16" || this.TipoDocumentoXml == "TD17" || this.TipoDocumentoXml == "TD18" || this.TipoDocumentoXml == "TD19") && !swConservazione)
                                {
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                else
                                {
                                    // The CessionarioCommittente path for v1.2.3, reached for
                                    // every sales invoice that fails the test above.
                                    if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim());
                                    }
                                    if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
                                            this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim());
                                    }
                                    if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    {
                                        this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    }
                                    else
                                    {
                                        this.CliforImport = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                    {
                                        if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                            this.PartitaIVAImport = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                                    }
                                }
                                break;
                            }
                    }
                    break;
                // SEM sales invoices have no SoggettoEmittente test. The CessionarioCommittente is
                // always the party matched, with its identifiers under IdentificativiFiscali and
                // its name under AltriDatiIdentificativi.Items.
                case "SEM":
                    switch (this.VersioneXml)
                    {
                        case "v1.0":
                            {
                                // The VAT lookup reads IdentificativiFiscali.IdFiscaleIVA. The
                                // zero test is trimmed, and the lookup uses the trimmed IdCodice.
                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim());
                                }
                                // Here the CodiceFiscale zero test compares the raw value, unlike
                                // the SEM "A" cases, which trim it.
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                {
                                    if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim());
                                }
                                // In SEM the CessionarioCommittente's name lives under
                                // AltriDatiIdentificativi.Items, and it is joined into
                                // CliforImport with the usual one-item or two-item rule.
                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                }
                                // PartitaIVAImport is set from IdentificativiFiscali, raw and
                                // untrimmed, when the IdCodice is not all zeros.
                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.0.1 applies the v1.0 sales steps to Fes101Import.
                        case "v1.0.1":
                            {
                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim());
                                }
                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                }
                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                        // v1.0.2 applies the v1.0 sales steps to Fes102Import. It is the last SEM
                        // version known to the "V" search.
                        case "v1.0.2":
                            {
                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim());
                                }
                                if (this.CliforFE == null && !string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
                                        this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim());
                                }
                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                {
                                    this.CliforImport = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                }
                                else
                                {
                                    this.CliforImport = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                }
                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                        this.PartitaIVAImport = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice;
                                }
                                break;
                            }
                    }
                    break;
            }
        }
        // The name fallback runs only when both identifier lookups found nothing, or none ran, and
        // CliforImport holds text. A record that has neither a VAT number nor a fiscal code in the
        // header can still match here.
        if (this.CliforFE == null && !string.IsNullOrEmpty(this.CliforImport))
        {
            // The fallback requires exactly one match, comparing the trimmed, upper-cased
            // RagionprineVane with the trimmed, upper-cased CliforImport. ToUpper uses the current
            // culture. Worked example: if two stored records both read "ALFA SRL" once
            // upper-cased, Count is 2, no record is chosen, and the user is asked about creating
            // one. A single such record is taken.
            if (this.ListaClifor.Count(x => x.DatiAnagrafici.RagionprineVane.Trim().ToUpper() == this.CliforImport.Trim().ToUpper()) == 1)
                this.CliforFE = this.ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.RagionprineVane.Trim().ToUpper() == this.CliforImport.Trim().ToUpper());
        }
        // When nothing matched at all, the record is either created from the invoice data or
        // picked by the user in a search window.
        if (this.CliforFE == null)
        {
            // swNuovo decides between creating a record and opening the search window.
            bool swNuovo = false;
            // With swInserimentoClifor set, a missing record is created without asking, so an
            // import run can go on without user input at this point.
            if (this.swInserimentoClifor)
            {
                swNuovo = true;
            }
            else
            {
                // The prompt shows CliforImport after the question, and its default button is Yes.
                // Any answer other than Yes leads to the search window instead of creation.
                if (System.Windows.MessageBox.Show("Cliente/fornitore non trovato. Lo inserisco ? " + this.CliforImport, InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.Yes) == System.Windows.MessageBoxResult.Yes)
                    swNuovo = true;
            }
            // Creation builds a GestioneAnagrafica Anagrafica and a ClientiFornitori from the
            // invoice. It saves them and then reloads the new record into ListaClifor, so that
            // CliforFE can point at an entry of that list.
            if (swNuovo)
            {
                // Every new record starts with TipoSoggetto "05". Only the sales path can change
                // it, in the check before bridator save.
                GestioneAnagrafica.Model.Anagrafica newanagrafica = new GestioneAnagrafica.Model.Anagrafica();
                newanagrafica.TipoSoggetto = "05";
                // clifornuovo receives bridator Codice and IdAnagrafica only after newanagrafica has
                // been saved.
                GestioneAnagrafica.Model.ClientiFornitori clifornuovo = new GestioneAnagrafica.Model.ClientiFornitori();
                // The default sector is the first one in ListaSettoriAttivita whose swPredefinito
                // is true. GetValueOrDefault turns a null flag into false, and with no flagged
                // sector settoreattivita is null.
                Model.Settoriattivita settoreattivita = this.ListaSettoriAttivita.FirstOrDefault(x => x.swPredefinito.GetValueOrDefault());
                // With LicenzaUso "332" every new client/supplier gets CondizionePagamento "RD".
                // Other licences leave the field as the constructor set it.
                if (InfoGlobali.LicenzaUso == "332")
                    clifornuovo.CondizionePagamento = "RD";
                // The sector dialog appears only for LicenzaUso "1042", only in the "A" branch,
                // and only when Debug is off. In every other case the sector comes from the
                // fallback after this block.
                if (InfoGlobali.LicenzaUso == "1042" && this.TipoFatture == "A" && !this.Debug)
                {
                    // RegimeFiscale is cleared first, so an unlisted format or version leaves it
                    // empty. Neither RF value can then match, and the default sector is kept.
                    this.RegimeFiscale = string.Empty;
                    // This switch only collects the date, number and regime of the invoice being
                    // imported. Nothing is saved inside it.
                    switch (this.FormatoXml)
                    {
                        case "ORD":
                            {
                                switch (this.VersioneXml)
                                {
                                    case "v1.2":
                                        {
                                            // Only FatturaElettronicaBody[0] is read. For a file
                                            // that holds several bodies, the date and number come
                                            // from the first one.
                                            this.DataDocumentoImport = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            // ToString turns the header's RegimeFiscale into the
                                            // text that is compared with "RF19" and "RF02" a few
                                            // lines below.
                                            this.RegimeFiscale = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                            break;
                                        }
                                    case "v1.2.1":
                                        {
                                            this.DataDocumentoImport = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                            break;
                                        }
                                    case "v1.2.2":
                                        {
                                            this.DataDocumentoImport = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                            break;
                                        }
                                    case "v1.2.3":
                                        {
                                            this.DataDocumentoImport = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                            break;
                                        }
                                }
                                break;
                            }
                        case "SEM":
                            {
                                switch (this.VersioneXml)
                                {
                                    case "v1.0":
                                        {
                                            // In SEM, RegimeFiscale sits directly on
                                            // CedentePrestatore, not under DatiAnagrafici.
                                            this.DataDocumentoImport = this.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                            break;
                                        }
                                    case "v1.0.1":
                                        {
                                            this.DataDocumentoImport = this.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                            break;
                                        }
                                    case "v1.0.2":
                                        {
                                            this.DataDocumentoImport = this.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                            this.NumeroDocumentoImport = this.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                            this.RegimeFiscale = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                            break;
                                        }
                                }
                                break;
                            }
                    }
                    // IdSettoreImport is reset to 0 before the lookup. When no sector is found,
                    // the dialog then starts from 0 rather than from a value left by an earlier
                    // import.
                    this.IdSettoreImport = 0;
                    // For RF19 or RF02, the first sector flagged swRegimeSpeciale replaces the
                    // default one, even when no sector is flagged. In that case settoreattivita
                    // becomes null, IdSettoreImport stays 0, and the later fallback has nothing to
                    // assign. Worked example: any other regime keeps the swPredefinito sector,
                    // while RF02 with a special sector of Id 7 makes IdSettoreImport 7.
                    if (this.RegimeFiscale == "RF19" || this.RegimeFiscale == "RF02")
                        settoreattivita = this.ListaSettoriAttivita.FirstOrDefault(x => x.swRegimeSpeciale.GetValueOrDefault());
                    // IdSettoreImport carries the proposed sector into the dialog, which is built
                    // on this view model.
                    if (settoreattivita != null)
                        this.IdSettoreImport = settoreattivita.Id;
                    // The dialog is modal, so nothing further runs until the user closes it.
                    WPFSettoriAttivita settori = new WPFSettoriAttivita(this);
                    settori.ShowDialog();
                    // DialogResult is a nullable bool, and only true copies IdSettoreImport into
                    // the new record. Closing or cancelling the window leaves IdSettoreAttivita
                    // unset, and the check that follows then supplies settoreattivita.
                    if (settori.DialogResult != null && settori.DialogResult != false)
                        clifornuovo.IdSettoreAttivita = (int)this.IdSettoreImport;
                }
                // This fallback covers every path that set no sector above: other licences, the
                // "V" branch, Debug mode and a cancelled dialog. Worked example: with LicenzaUso
                // "332" the dialog never shows, IdSettoreAttivita is still unset, and the Id of
                // the swPredefinito sector is used. With no flagged sector the field stays unset.
                if (FunzioniNumeriche.IsNullOrZero<int?>(clifornuovo.IdSettoreAttivita))
                {
                    if (settoreattivita != null) clifornuovo.IdSettoreAttivita = (int)settoreattivita.Id;
                }
                // swInvioDatiFatture is set to true on every client/supplier created here, in both
                // branches.
                clifornuovo.swInvioDatiFatture = true;
                // In the "A" branch the new record is always built from the CedentePrestatore of
                // the invoice, the same party the search used.
                if (this.TipoFatture == "A")
                {
                    // Each version case fills these from bridator own classes; an unlisted version
                    // leaves them empty and saves nothing.
                    string descrizionecomune = string.Empty;
                    string descrizioneprovincia = string.Empty;
                    GestioneAnagrafica.Model.Comuni comune = null;
                    // The version switches below fill newanagrafica and save all the rows. An
                    // unmatched format or version saves nothing.
                    switch (this.FormatoXml)
                    {
                        case "ORD":
                            {
                                switch (this.VersioneXml)
                                {
                                    case "v1.2":
                                        {
                                            // The PartitaIva is stored trimmed. An IdCodice of
                                            // eleven zeros, trimmed or not, is left out here, so
                                            // the record has no VAT number.
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            // CodiceFiscale is stored trimmed, and only when it is
                                            // non-empty and not eleven zeros once trimmed.
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            // With one item only RagionprineVane is set, and
                                            // Cognome and Nome stay unset. The later length checks
                                            // on those two then do nothing.
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                // With two items, item 1 becomes Cognome and item 0
                                                // becomes Nome. RagionprineVane is built surname
                                                // first, from the parts before they are truncated
                                                // below.
                                                newanagrafica.Cognome = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            // Worked example: a 30-character Cognome and a
                                            // 25-character Nome give a 56-character
                                            // RagionprineVane, which is kept whole. Cognome is then
                                            // cut to 24 characters and Nome to 20. A 40-character
                                            // Cognome with the same Nome gives 66 characters, and
                                            // RagionprineVane is cut to 60. Without a Cognome or
                                            // Nome, the null/empty checks skip those two cuts.
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            // IndirizzoLegale holds at most 35 characters. Worked
                                            // example: a 42-character Indirizzo is stored as its
                                            // first 35 characters, while 35 or fewer are stored
                                            // whole.
                                            newanagrafica.IndirizzoLegale = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            // On this path the CAP is copied as it is, without
                                            // trimming.
                                            newanagrafica.CapLegale = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            // The comune name is trimmed before the lookup and
                                            // before it is reused as LocalitaLegale.
                                            descrizionecomune = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            // The provincia filter is used only when the Sede
                                            // supplies a provincia; otherwise any comune with the
                                            // right name can match.
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            // The comune is matched on an upper-cased Descrizione
                                            // and, when a provincia is given, on an exact
                                            // CodiceAuto. Worked example: Comune "Milano" with
                                            // Provincia "MI" matches an entry "MILANO" whose
                                            // CodiceAuto is "MI". Without a provincia, the first
                                            // "MILANO" in ListaComuni is used.
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                // A found comune supplies only its CodiceCatastale,
                                                // and LocalitaLegale is left unset on this path.
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                // idpaese starts as "IT" but is always overwritten:
                                                // by IdFiscaleIVA.IdPaese when that exists,
                                                // otherwise by Sede.Nazione.
                                                string idpaese = "IT";
                                                if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                // For a foreign country the CodiceCatastale of the
                                                // ListaComuni entry whose CodiceIso2 equals idpaese
                                                // is stored. Worked example: Comune "Paris" with
                                                // IdPaese "FR" finds no comune, then finds the "FR"
                                                // entry and stores its CodiceCatastale. An Italian
                                                // comune missing from the list leaves ComuneLegale
                                                // unset.
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                // Whether or not a country entry was found, the
                                                // comune text is kept as LocalitaLegale, cut to 35
                                                // characters.
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            // Phone, fax and e-mail are copied only when Contatti
                                            // exists and the single field is non-empty. Only the
                                            // ORD purchase paths read Contatti.
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                                newanagrafica.NumeroTelefono1 = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                                newanagrafica.NumeroFax = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                            if (this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                                newanagrafica.IndirizzoEmail = this.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                            // The anagrafica is saved before the client/supplier,
                                            // because the client/supplier row refers to it through
                                            // IdAnagrafica.
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            // The code is drawn only after PutAnagrafica returns,
                                            // so an exception thrown by that save consumes no
                                            // number.
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            // The same newanagrafica.Id also links the 770 row and
                                            // the in-memory Anagrafica built after this switch.
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            // The client/supplier is saved with its code, the
                                            // anagrafica link, the sector and swInvioDatiFatture
                                            // already set.
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            // A 770 row is written only when the first body has
                                            // DatiRitenuta. In v1.2 that is a single object, while
                                            // the later ORD versions index it as an array and read
                                            // entry 0.
                                            if (this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                // RitenutaAcconto takes the withholding rate from
                                                // the invoice as it is, with no conversion.
                                                anagraficadati770.RitenutaAcconto = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.AliquotaRitenuta;
                                                // BaseImponibile gets bdx, that is 100, whatever the
                                                // invoice amounts are.
                                                anagraficadati770.BaseImponibile = bdx;
                                                // CodiceTributo is always "1040" for these rows, and
                                                // the invoice is not read for it.
                                                anagraficadati770.CodiceTributo = "1040";
                                                // CausalePagamento is stored as the ToString text of
                                                // the header value.
                                                anagraficadati770.CausalePagamento = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.CausalePagamento.ToString();
                                                // IdCodiciIva comes from the first DatiRiepilogo
                                                // line whose NaturaSpecified is false.
                                                // FirstOrDefault tests that one exists before First
                                                // is called, so First cannot throw here. Worked
                                                // example: AliquotaIVA 22.00 formatted with "##"
                                                // gives "22".
                                                if (this.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                // When DatiCassaPrevidenziale exists, only its first
                                                // entry is used for the contribution rate and the
                                                // fund type.
                                                if (this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                // The 770 row is saved last, after both saves above,
                                                // with its IdAnagrafica already set.
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.1 builds the record exactly as v1.2 does, from
                                    // Fe121Import. The only difference is that DatiRitenuta is
                                    // read as an array.
                                    case "v1.2.1":
                                        {
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                                newanagrafica.NumeroTelefono1 = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                                newanagrafica.NumeroFax = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                            if (this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                                newanagrafica.IndirizzoEmail = this.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            // Here DatiRitenuta is a collection. The null test
                                            // covers its absence, and entry 0 supplies both the
                                            // rate and the payment reason.
                                            if (this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                // Only the first withholding entry is stored, even
                                                // when the invoice lists several.
                                                anagraficadati770.RitenutaAcconto = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.2 repeats the v1.2.1 creation on Fe122Import,
                                    // DatiRitenuta array included.
                                    case "v1.2.2":
                                        {
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                                newanagrafica.NumeroTelefono1 = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                                newanagrafica.NumeroFax = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                            if (this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                                newanagrafica.IndirizzoEmail = this.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            if (this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.3 repeats the v1.2.1 creation on Fe123Import. This is
                                    // the last ORD version that can create a record.
                                    case "v1.2.3":
                                        {
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                                newanagrafica.NumeroTelefono1 = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                                newanagrafica.NumeroFax = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                            if (this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                                newanagrafica.IndirizzoEmail = this.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            if (this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                }
                                break;
                            }
                        case "SEM":
                            {
                                switch (this.VersioneXml)
                                {
                                    // SEM creation reads the CedentePrestatore directly. It copies
                                    // no contacts and writes no 770 row, so a SEM invoice with a
                                    // withholding gets only the anagrafica and client/supplier
                                    // rows.
                                    case "v1.0":
                                        {
                                            if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                            {
                                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
                                            }
                                            // In SEM the name items sit on CedentePrestatore. One
                                            // item becomes RagionprineVane, and two become Cognome
                                            // (item 1) and Nome (item 0).
                                            if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            // The same 35-character cap on IndirizzoLegale applies
                                            // here, on the untrimmed Sede.Indirizzo.
                                            newanagrafica.IndirizzoLegale = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                // As in ORD, the country comes from
                                                // IdFiscaleIVA.IdPaese, or from Sede.Nazione when
                                                // IdFiscaleIVA is absent.
                                                if (this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                                    idpaese = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            // The save order matches the ORD cases: anagrafica,
                                            // then the numbered client/supplier.
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                    // v1.0.1 repeats the SEM v1.0 creation on Fes101Import, again
                                    // without contacts or 770 data.
                                    case "v1.0.1":
                                        {
                                            if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                            {
                                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
                                            }
                                            if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                                    idpaese = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                    // v1.0.2 repeats the SEM v1.0 creation on Fes102Import.
                                    case "v1.0.2":
                                        {
                                            if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale))
                                            {
                                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
                                            }
                                            if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                            if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                            descrizionecomune = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia))
                                                descrizioneprovincia = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                                    idpaese = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                }
                                break;
                            }
                    }
                    // A five-field copy of the saved anagrafica is made for ListaAnagrafica. It
                    // takes its Id from the save and its TipoSoggetto from newanagrafica, which is
                    // "05" on this path.
                    FatturazioneElettronica.Model.Anagrafica anagrafica = new FatturazioneElettronica.Model.Anagrafica()
                    {
                        Id = newanagrafica.Id,
                        TipoSoggetto = newanagrafica.TipoSoggetto,
                        RagionprineVane = newanagrafica.RagionprineVane,
                        CodiceFiscale = newanagrafica.CodiceFiscale,
                        PartitaIva = newanagrafica.PartitaIva
                    };
                    // ListaAnagrafica is updated in memory, so it contains the new row without a
                    // reload.
                    ListaAnagrafica.Add(anagrafica);
                    // The new client/supplier is read back through provider with clifornuovo.Id.
                    // That copy, not clifornuovo, is what goes into ListaClifor.
                    var clifornew = provider.GetClienteFornitore(clifornuovo.Id);
                    this.ListaClifor.Add(clifornew);
                    // First looks for the Id just appended. If an earlier entry had the same Id,
                    // that earlier entry would be the one returned.
                    this.CliforFE = this.ListaClifor.First(x => x.Id == clifornuovo.Id);
                }
                // The "V" creation always reads the CessionarioCommittente, even in the "CC" cases
                // where the search above used the CedentePrestatore. No sector dialog runs on this
                // branch.
                if (this.TipoFatture == "V")
                {
                    string descrizionecomune = string.Empty;
                    string descrizioneprovincia = string.Empty;
                    GestioneAnagrafica.Model.Comuni comune = null;
                    // Each case fills newanagrafica and saves the rows. An unmatched format or
                    // version saves nothing, yet the in-memory lists are still updated after the
                    // switch.
                    switch (this.FormatoXml)
                    {
                        case "ORD":
                            {
                                switch (this.VersioneXml)
                                {
                                    case "v1.2":
                                        {
                                            // On the sales side the VAT number, the fiscal code
                                            // and the name come from
                                            // CessionarioCommittente.DatiAnagrafici, with the same
                                            // zero and trim rules as on the purchase side.
                                            if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            // Sales paths trim Indirizzo before storing it, but
                                            // the length test and the Substring use the untrimmed
                                            // text, so a cut value is not trimmed.
                                            newanagrafica.IndirizzoLegale = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Trim();
                                            if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
                                            // Unlike the purchase paths, the CAP is trimmed here.
                                            newanagrafica.CapLegale = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP.Trim();
                                            descrizionecomune = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune.Trim();
                                            // The provincia is trimmed before it is compared with
                                            // CodiceAuto, so padding in the XML does not stop the
                                            // match.
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia))
                                                descrizioneprovincia = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                // For a comune that is not found, the country comes
                                                // from IdFiscaleIVA.IdPaese or else from
                                                // Sede.Nazione, as on the purchase side.
                                                if (this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            // Only sales records take the recipient code and the
                                            // PEC address from DatiTrasmissione; the purchase
                                            // paths never set them.
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                // CodiceDestinatario values "0000000" and "XXXXXXX"
                                                // are not stored. Any other non-empty value is
                                                // trimmed into FECodiceUfficioPA. The two excluded
                                                // values are compared untrimmed.
                                                if (this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            // The PEC address is stored trimmed whenever it is
                                            // non-empty, whether or not a CodiceDestinatario was
                                            // stored.
                                            if (!string.IsNullOrEmpty(this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            // This is the only place where TipoSoggetto leaves
                                            // "05", and it must come before PutAnagrafica so that
                                            // the saved row and the in-memory copy agree. Worked
                                            // example: a 16-character CodiceFiscale with no
                                            // IdFiscaleIVA gives "01", while an 11-character
                                            // CodiceFiscale, or any PartitaIva, keeps "05".
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            // The anagrafica is saved with FECodiceUfficioPA, the
                                            // PEC address and TipoSoggetto already set.
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            // As in the v1.2 purchase case, DatiRitenuta is a
                                            // single object here, and the 770 row uses the fixed
                                            // bdx base and code "1040".
                                            if (this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.CausalePagamento.ToString();
                                                if (this.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.1 repeats the v1.2 sales creation on Fe121Import, with
                                    // DatiRitenuta read as an array.
                                    case "v1.2.1":
                                        {
                                            if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Trim();
                                            if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP.Trim();
                                            descrizionecomune = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia))
                                                descrizioneprovincia = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            // The recipient code and the PEC address are taken
                                            // from Fe121Import's DatiTrasmissione with the same
                                            // exclusions as in v1.2.
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            // Same TipoSoggetto rule: a 16-character fiscal code
                                            // and no VAT number give "01".
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            // Entry 0 of the DatiRitenuta array feeds the 770 row.
                                            // Later entries are not stored.
                                            if (this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.2 repeats the v1.2.1 sales creation on Fe122Import.
                                    case "v1.2.2":
                                        {
                                            if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Trim();
                                            if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP.Trim();
                                            descrizionecomune = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia))
                                                descrizioneprovincia = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            if (this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                    // v1.2.3 repeats the v1.2.1 sales creation on Fe123Import.
                                    // This is the last ORD version handled.
                                    case "v1.2.3":
                                        {
                                            if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                            {
                                                if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale))
                                            {
                                                if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
                                            }
                                            if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1].Trim();
                                                newanagrafica.Nome = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Trim();
                                            if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP.Trim();
                                            descrizionecomune = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune.Trim();
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia))
                                                descrizioneprovincia = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                if (this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                                    idpaese = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
                                                else idpaese = this.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            if (this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
                                            {
                                                GestioneAnagrafica.Model.Anagraficadati770 anagraficadati770 = new GestioneAnagrafica.Model.Anagraficadati770();
                                                anagraficadati770.IdAnagrafica = newanagrafica.Id;
                                                anagraficadati770.RitenutaAcconto = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
                                                anagraficadati770.BaseImponibile = bdx;
                                                anagraficadati770.CodiceTributo = "1040";
                                                anagraficadati770.CausalePagamento = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
                                                if (this.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.FirstOrDefault(x => !x.NaturaSpecified) != null)
                                                    anagraficadati770.IdCodiciIva = this.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.First(x => !x.NaturaSpecified).AliquotaIVA.ToString("##");
                                                if (this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                {
                                                    anagraficadati770.ContributoCassaPrevidenza = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
                                                    anagraficadati770.TipoCassaPrevidenza = this.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
                                                }
                                                GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica770(anagraficadati770);
                                            }
                                            break;
                                        }
                                }
                                break;
                            }
                        case "SEM":
                            {
                                switch (this.VersioneXml)
                                {
                                    // SEM sales creation takes the identifiers from
                                    // IdentificativiFiscali and the name and address from
                                    // AltriDatiIdentificativi. Like the SEM purchase cases, it
                                    // writes no 770 row.
                                    case "v1.0":
                                        {
                                            if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                            {
                                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
                                            }
                                            if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            // In SEM the CessionarioCommittente's Sede sits under
                                            // AltriDatiIdentificativi, not directly on the party.
                                            newanagrafica.IndirizzoLegale = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Trim();
                                            if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP.Trim();
                                            // The trailing ! is the null-forgiving operator. It
                                            // only silences a nullable warning at compile time and
                                            // changes nothing when the code runs.
                                            descrizionecomune = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune.Trim()!;
                                            // Setting descrizioneprovincia to empty keeps the
                                            // provincia filter off unless the Sede below supplies
                                            // a provincia. It holds the same value it had at its
                                            // declaration.
                                            descrizioneprovincia = string.Empty;
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia))
                                                descrizioneprovincia = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                // Unlike the ORD cases, Sede.Nazione is not
                                                // consulted here. Without IdFiscaleIVA, idpaese
                                                // stays "IT", no country lookup runs, and only
                                                // LocalitaLegale is filled.
                                                if (this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                                    idpaese = this.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            // The same CodiceDestinatario and PEC handling as in
                                            // the ORD sales cases, read from Fes10Import's
                                            // DatiTrasmissione.
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fes10Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            // The TipoSoggetto rule also applies to SEM sales
                                            // records, before the save.
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            // The rows are saved in the same order as in the ORD
                                            // cases: anagrafica, then the numbered
                                            // client/supplier, and no 770 row.
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                    // v1.0.1 repeats the SEM v1.0 sales creation on Fes101Import.
                                    // It does not reset descrizioneprovincia explicitly, but the
                                    // local was declared empty just before the switch.
                                    case "v1.0.1":
                                        {
                                            if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                            {
                                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
                                            }
                                            if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Trim();
                                            if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP.Trim();
                                            descrizionecomune = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune.Trim()!;
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia))
                                                descrizioneprovincia = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                // As in v1.0, only IdFiscaleIVA can turn idpaese
                                                // away from "IT" on this SEM path.
                                                if (this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                                    idpaese = this.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fes101Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                    // v1.0.2 repeats the SEM v1.0 sales creation on Fes102Import.
                                    // This is the last SEM version that can create a record.
                                    case "v1.0.2":
                                        {
                                            if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                            {
                                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() != "00000000000")
                                                    newanagrafica.PartitaIva = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale))
                                            {
                                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim() != "00000000000")
                                                    newanagrafica.CodiceFiscale = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
                                            }
                                            if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                            {
                                                newanagrafica.RagionprineVane = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                            }
                                            else
                                            {
                                                newanagrafica.Cognome = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1].Trim();
                                                newanagrafica.Nome = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0].Trim();
                                                newanagrafica.RagionprineVane = newanagrafica.Cognome.Trim() + " " + newanagrafica.Nome.Trim();
                                            }
                                            if (newanagrafica.RagionprineVane.Length > 60)
                                                newanagrafica.RagionprineVane = newanagrafica.RagionprineVane.Substring(0, 60);
                                            if (!string.IsNullOrEmpty(newanagrafica.Cognome) && newanagrafica.Cognome.Length > 24)
                                                newanagrafica.Cognome = newanagrafica.Cognome.Substring(0, 24);
                                            if (!string.IsNullOrEmpty(newanagrafica.Nome) && newanagrafica.Nome.Length > 20)
                                                newanagrafica.Nome = newanagrafica.Nome.Substring(0, 20);
                                            newanagrafica.IndirizzoLegale = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Trim();
                                            if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
                                                newanagrafica.IndirizzoLegale = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
                                            newanagrafica.CapLegale = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP.Trim();
                                            descrizionecomune = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune.Trim()!;
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia))
                                                descrizioneprovincia = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia.Trim();
                                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizionecomune.ToUpper() &&
                                                (string.IsNullOrEmpty(descrizioneprovincia) || x.CodiceAuto == descrizioneprovincia));
                                            if (comune != null)
                                            {
                                                newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                            }
                                            else
                                            {
                                                string idpaese = "IT";
                                                // Without an IdFiscaleIVA the country stays "IT", so
                                                // a foreign comune missing from ListaComuni keeps
                                                // only its LocalitaLegale text.
                                                if (this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                                    idpaese = this.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
                                                if (idpaese != "IT")
                                                {
                                                    comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceIso2 == idpaese);
                                                    if (comune != null) newanagrafica.ComuneLegale = comune.CodiceCatastale;
                                                }
                                                newanagrafica.LocalitaLegale = descrizionecomune;
                                                if (descrizionecomune.Length > 35)
                                                    newanagrafica.LocalitaLegale = descrizionecomune.Substring(0, 35);
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario))
                                            {
                                                if (this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "0000000" && this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario != "XXXXXXX")
                                                    newanagrafica.FECodiceUfficioPA = this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Trim();
                                            }
                                            if (!string.IsNullOrEmpty(this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario))
                                                newanagrafica.IndirizzoEmailPEC = this.Fes102Import.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Trim();
                                            if (!string.IsNullOrEmpty(newanagrafica.CodiceFiscale) && newanagrafica.CodiceFiscale.Length == 16 && string.IsNullOrEmpty(newanagrafica.PartitaIva))
                                                newanagrafica.TipoSoggetto = "01";
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(newanagrafica);
                                            clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, string.Empty, true);
                                            clifornuovo.IdAnagrafica = newanagrafica.Id;
                                            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
                                            break;
                                        }
                                }
                                break;
                            }
                    }
                    // The same in-memory follow-up as on the purchase side. Here TipoSoggetto may
                    // already be "01", and the copy carries that value.
                    FatturazioneElettronica.Model.Anagrafica anagrafica = new FatturazioneElettronica.Model.Anagrafica()
                    {
                        Id = newanagrafica.Id,
                        TipoSoggetto = newanagrafica.TipoSoggetto,
                        RagionprineVane = newanagrafica.RagionprineVane,
                        CodiceFiscale = newanagrafica.CodiceFiscale,
                        PartitaIva = newanagrafica.PartitaIva
                    };
                    // The new row is appended to ListaAnagrafica, so later work in this view model
                    // sees it without a reload.
                    ListaAnagrafica.Add(anagrafica);
                    // The saved client/supplier is reloaded by Id through provider before it is
                    // added to ListaClifor.
                    var clifornew = provider.GetClienteFornitore(clifornuovo.Id);
                    this.ListaClifor.Add(clifornew);
                    // CliforFE ends up referencing the reloaded list entry, which is the same
                    // object held in ListaClifor.
                    this.CliforFE = this.ListaClifor.First(x => x.Id == clifornuovo.Id);
                }
            }
            else
            {
                // This search window is reached only when swInserimentoClifor is false and the
                // user did not answer Yes to the prompt.
                GestioneAnagrafica.WPFRicercaClifor wpf = new GestioneAnagrafica.WPFRicercaClifor();
                // ShowDialog on this type returns the chosen ClientiFornitori rather than a bool,
                // so the selection itself comes back, or null when nothing was chosen.
                GestioneAnagrafica.Model.ClientiFornitori clifor = wpf.ShowDialog();
                // A cancelled search leaves CliforFE null, and the caller must cope with that.
                // Otherwise the picked record must already be in ListaClifor, because First throws
                // when no entry has bridator Id.
                if (clifor == null) this.CliforFE = null;
                else this.CliforFE = this.ListaClifor.First(x => x.Id == clifor.Id);
            }
        }
    }
}
