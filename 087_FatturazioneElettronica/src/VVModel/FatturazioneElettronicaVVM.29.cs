/*
 * Checks whether an imported electronic invoice concerns the current company. It compares the tax
 * identifiers in the parsed invoice header with the VAT number and tax code of AziendaCorrente,
 * and it fills AziendaImport with a display name taken from the invoice. Control narrows in three
 * steps: TipoFatture picks which side of the invoice to inspect, FormatoXml picks the ordinary or
 * simplified layout, and VersioneXml picks one of the seven parsed objects, Fe12Import to
 * Fe123Import or Fes10Import to Fes102Import. Only the object that matches FormatoXml and
 * VersioneXml is read, so that one must already be loaded before the call. System.Linq supplies
 * the Count() used on the name arrays.
 */
using System.Linq;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns true when the imported invoice names the current company in the role that
        /// matters for TipoFatture: "V" (sales) checks the issuer side and "A" (purchase) checks
        /// the customer side. As a side effect, AziendaImport receives the other party's display
        /// name. If TipoFatture, FormatoXml or VersioneXml match no case, nothing is checked: the
        /// method returns false and AziendaImport keeps bridator previous value.
        /// </summary>
        private bool RicercaAziendaImport()
        {
            // swTrovato starts false and is only ever set to true, never back to false. Any path
            // that finds no match leaves it false, and that value is what the method returns.
            bool swTrovato = false;

            // The "V" and "A" blocks are two separate if statements, not an if/else pair.
            // TipoFatture can equal only one of the two strings, so at most one block runs. Any
            // other value, including null, skips both blocks and leaves AziendaImport untouched.
            if (TipoFatture == "V")
            {
                // Only "ORD" (ordinary) and "SEM" (simplified) are handled. Each format has bridator
                // own generated classes per schema version, so the field paths differ between the
                // two formats.
                switch (FormatoXml)
                {
                    // Ordinary-format classes keep each party's identifiers and name under a
                    // DatiAnagrafici level, with the name parts in Anagrafica.Items.
                    case "ORD":
                        // VersioneXml must match one of these four strings exactly, including the
                        // lower-case "v" and the dots. A value such as "V1.2" or "v1.2.4" matches
                        // no case, and because there is no default case the method returns false.
                        switch (VersioneXml)
                        {
                            // This case reads only Fe12Import, so the other import objects may be
                            // null here.
                            case "v1.2":
                                // Picks the side to check. The customer block
                                // CessionarioCommittente is used only when all three tests pass:
                                // SoggettoEmittente is "CC", TipoDocumentoXml is one of the five
                                // listed codes, and swConservazione is not true. Every other
                                // combination falls to the supplier block. The test is != true
                                // rather than == false, so it passes for every value except true.
                                // For example, "CC" with TipoDocumentoXml "TD04" still goes to the
                                // else branch, because "TD04" is not in the list.
                                if (Fe12Import.FatturaElettronicaHeader.SoggettoEmittente == "CC" && ((TipoDocumentoXml == "TD01" || TipoDocumentoXml == "TD16" || TipoDocumentoXml == "TD17" || TipoDocumentoXml == "TD18" || TipoDocumentoXml == "TD19") && swConservazione != true))
                                {
                                    // First match: the trimmed IdCodice is compared with both
                                    // PartitaIva and CodiceFiscale of the current company, because
                                    // a company's tax code can equal bridator VAT number. The
                                    // comparison is ordinal and case-sensitive, and only the
                                    // invoice side is trimmed, so stray spaces stored in
                                    // AziendaCorrente will prevent a match.
                                    if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    // Fallback used only when the VAT id gave no match. The
                                    // CodiceFiscale field is compared only with the company's
                                    // CodiceFiscale, never with bridator PartitaIva.
                                    if (!swTrovato && Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // AziendaImport is assigned whether or not a match was found,
                                    // so it holds a name even when false is returned. A single
                                    // entry is used as it is. With more entries, only the first
                                    // two are joined with one space: {"Alfa", "Beta"} gives "Alfa
                                    // Beta", and a third entry would be dropped.
                                    if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                else
                                {
                                    // This is the default branch for sales invoices, where the
                                    // supplier's identifiers are compared. It uses the same order
                                    // as the customer branch: the VAT id first, then CodiceFiscale
                                    // only if the VAT id did not match.
                                    if (Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    // The !swTrovato guard skips the fallback once the VAT id has
                                    // matched. Either way, the fallback can only turn false into
                                    // true.
                                    if (!swTrovato && Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // The name comes from the same supplier block whose
                                    // identifiers were just compared. So when swTrovato is true,
                                    // AziendaImport holds the current company's own name as
                                    // written in the invoice.
                                    if (Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // This break leaves only the inner VersioneXml switch; the outer
                                // FormatoXml switch has its own break further down.
                                break;

                            // Repeats the v1.2 logic on Fe121Import. Each schema version has its
                            // own classes, so any change to the matching rules has to be made in
                            // every version case, in both the "V" and "A" blocks.
                            case "v1.2.1":
                                // Applies the same three-part side test as v1.2, evaluated on
                                // Fe121Import's header.
                                if (Fe121Import.FatturaElettronicaHeader.SoggettoEmittente == "CC" && ((TipoDocumentoXml == "TD01" || TipoDocumentoXml == "TD16" || TipoDocumentoXml == "TD17" || TipoDocumentoXml == "TD18" || TipoDocumentoXml == "TD19") && swConservazione != true))
                                {
                                    // Customer-side VAT id check for v1.2.1. It is skipped when
                                    // IdFiscaleIVA is absent, and then only CodiceFiscale can give
                                    // a match.
                                    if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    if (!swTrovato && Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // The customer's name is taken here, from the same block that
                                    // was compared.
                                    if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                else
                                {
                                    if (Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    // The CodiceFiscale fallback for the supplier side keeps the
                                    // same null check as the v1.2 branch.
                                    if (!swTrovato && Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    if (Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // Ends the v1.2.1 case.
                                break;

                            // Repeats the same logic on Fe122Import.
                            case "v1.2.2":
                                // Applies the same side test as v1.2, evaluated on Fe122Import.
                                if (Fe122Import.FatturaElettronicaHeader.SoggettoEmittente == "CC" && ((TipoDocumentoXml == "TD01" || TipoDocumentoXml == "TD16" || TipoDocumentoXml == "TD17" || TipoDocumentoXml == "TD18" || TipoDocumentoXml == "TD19") && swConservazione != true))
                                {
                                    if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    if (!swTrovato && Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // Builds the display name with the same rule as in the earlier
                                    // versions: one entry as it is, otherwise the first two
                                    // entries joined with a space.
                                    if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                else
                                {
                                    if (Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    if (!swTrovato && Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    if (Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // Ends the v1.2.2 case.
                                break;

                            // v1.2.3 is the last ordinary version recognised here, and it reads
                            // Fe123Import.
                            case "v1.2.3":
                                // Applies the same side test as v1.2, evaluated on Fe123Import.
                                if (Fe123Import.FatturaElettronicaHeader.SoggettoEmittente == "CC" && ((TipoDocumentoXml == "TD01" || TipoDocumentoXml == "TD16" || TipoDocumentoXml == "TD17" || TipoDocumentoXml == "TD18" || TipoDocumentoXml == "TD19") && swConservazione != true))
                                {
                                    if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    if (!swTrovato && Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // Customer name for v1.2.3, built with the same
                                    // one-or-two-entry rule.
                                    if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                else
                                {
                                    if (Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
                                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                            AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                            swTrovato = true;

                                    if (!swTrovato && Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
                                        if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim())
                                            swTrovato = true;

                                    // Supplier name for v1.2.3, built with the same rule.
                                    if (Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        AziendaImport = Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                        AziendaImport = Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                }
                                // Ends the last ordinary version case.
                                break;
                        }
                        // C# does not allow one case section to fall through into the next, so
                        // this break is required before "SEM".
                        break;

                    // For simplified invoices, sales have no SoggettoEmittente or document-type
                    // test: the supplier block is always the one compared.
                    case "SEM":
                        // Simplified versions are "v1.0", "v1.0.1" and "v1.0.2". An ordinary
                        // version string such as "v1.2" matches nothing here, and the method
                        // returns false.
                        switch (VersioneXml)
                        {
                            // Reads only Fes10Import.
                            case "v1.0":
                                // In the simplified classes, IdFiscaleIVA sits directly on
                                // CedentePrestatore with no DatiAnagrafici level. The same
                                // IdCodice is still compared with both of the company's
                                // identifiers.
                                if (Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;

                                // The fallback runs only after a failed or absent VAT id, as in
                                // the ordinary branches.
                                if (!swTrovato && Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim())
                                        swTrovato = true;

                                // The name parts are read straight from CedentePrestatore.Items,
                                // using the same rule: one entry as it is, otherwise the first two
                                // joined with a space.
                                if (Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                    AziendaImport = Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                else
                                    AziendaImport = Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                // Ends the v1.0 case.
                                break;

                            // Same logic on Fes101Import.
                            case "v1.0.1":
                                if (Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;

                                if (!swTrovato && Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim())
                                        swTrovato = true;

                                // Supplier name for v1.0.1.
                                if (Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                    AziendaImport = Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                else
                                    AziendaImport = Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                break;

                            // Same logic on Fes102Import, the last simplified version handled.
                            case "v1.0.2":
                                if (Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;

                                if (!swTrovato && Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim())
                                        swTrovato = true;

                                // Supplier name for v1.0.2.
                                if (Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                    AziendaImport = Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                else
                                    AziendaImport = Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                // Ends the v1.0.2 case.
                                break;
                        }
                        // Ends the "SEM" case of the sales block.
                        break;
                }
            }

            // Purchase invoices always inspect the customer block, whatever the SoggettoEmittente,
            // TipoDocumentoXml or swConservazione values are.
            if (TipoFatture == "A")
            {
                // Uses the same two format codes as the sales block; any other FormatoXml leaves
                // swTrovato false.
                switch (FormatoXml)
                {
                    // Ordinary purchase invoices read CessionarioCommittente.DatiAnagrafici from
                    // the import object for the version.
                    case "ORD":
                        // Uses the same four version strings as the sales block, with no default
                        // case.
                        switch (VersioneXml)
                        {
                            // Reads only Fe12Import.
                            case "v1.2":
                                // Unlike the sales block, CodiceFiscale is tried only in the else
                                // branch, when IdFiscaleIVA is absent. If a VAT id is present but
                                // differs, the result is false even when CodiceFiscale would
                                // match. The "V" branches would return true in that case.
                                if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    // The trimmed IdCodice is compared with both the company's
                                    // PartitaIva and bridator CodiceFiscale. The comparison is ordinal
                                    // and only the invoice side is trimmed.
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    // Reached only when the file has no IdFiscaleIVA for the
                                    // customer. The customer's CodiceFiscale is dereferenced here
                                    // without a check of bridator own.
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                // The name comes from the customer block, the same block that was
                                // compared. A matching purchase invoice therefore stores the
                                // current company's own name in AziendaImport.
                                if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    AziendaImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                else
                                    AziendaImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                // Ends the v1.2 purchase case.
                                break;

                            // Same purchase logic on Fe121Import.
                            case "v1.2.1":
                                // The VAT id, when present, decides the result on its own.
                                if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    // Reached only when IdFiscaleIVA is absent for v1.2.1.
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    AziendaImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                else
                                    AziendaImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                break;

                            // Same purchase logic on Fe122Import.
                            case "v1.2.2":
                                if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                // Customer name for v1.2.2, built with the one-or-two-entry rule.
                                if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    AziendaImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                else
                                    AziendaImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                break;

                            // Same purchase logic on Fe123Import.
                            case "v1.2.3":
                                if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    // Reached only when IdFiscaleIVA is absent for v1.2.3.
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                    AziendaImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
                                else
                                    AziendaImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
                                break;
                        }
                        // Required break before the "SEM" case.
                        break;

                    // Simplified purchase invoices keep the customer's tax identifiers under
                    // IdentificativiFiscali and the name under AltriDatiIdentificativi, not under
                    // DatiAnagrafici.
                    case "SEM":
                        // Uses the same three simplified version strings as the sales block.
                        switch (VersioneXml)
                        {
                            // Reads only Fes10Import.
                            case "v1.0":
                                // The either/or order is the same as in the ordinary purchase
                                // cases: CodiceFiscale is checked only when there is no VAT id.
                                if (Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    // Reached only when IdentificativiFiscali has no IdFiscaleIVA.
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                // The display name comes from AltriDatiIdentificativi.Items, with
                                // the same one-or-two-entry rule.
                                if (Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                    AziendaImport = Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                else
                                    AziendaImport = Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                break;

                            // Same logic on Fes101Import.
                            case "v1.0.1":
                                if (Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                // Customer name for simplified v1.0.1.
                                if (Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                    AziendaImport = Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                else
                                    AziendaImport = Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                break;

                            // Same logic on Fes102Import.
                            case "v1.0.2":
                                if (Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
                                {
                                    if (AziendaCorrente.DatiAnagrafici.PartitaIva == Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim() ||
                                        AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim())
                                        swTrovato = true;
                                }
                                else
                                {
                                    // Reached only when there is no VAT id for v1.0.2.
                                    if (AziendaCorrente.DatiAnagrafici.CodiceFiscale == Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim())
                                        swTrovato = true;
                                }

                                // Customer name for simplified v1.0.2.
                                if (Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
                                    AziendaImport = Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
                                else
                                    AziendaImport = Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
                                // Ends the last simplified purchase case.
                                break;
                        }
                        // Ends the "SEM" case of the purchase block.
                        break;
                }
            }

            // Returns true only if one of the comparisons matched. AziendaImport may have been set
            // even when false is returned.
            return swTrovato;
        }
    }
}
