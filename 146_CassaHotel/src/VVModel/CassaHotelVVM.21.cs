/*
 * Turns a received electronic invoice XML file into a new cash document in the hotel cash view
 * model. RegistraXml hands the file to the electronic-invoicing view model for deserialization. It
 * then branches on the format, ordinary ("ORD") or simplified ("SEM"), and on the version. Each
 * branch reads the seller's VAT code, finds or creates the matching clifor and registry record,
 * and fills a fresh Cassa with date, numbering, description and total. After the branches, the
 * total is made negative for credit notes, a single open item for the whole amount is attached,
 * and the view is refreshed. All results live in shared view-model state: CliforCorrente,
 * CassaCorrente, SospesoCorrente, TotaleImporto and the in-memory ListaCliforCompleta.
 */
using LibreriaStampe.Model;
using System;
using System.ComponentModel;
using System.Linq;
using System.Security.Cryptography;
using System.Windows;
using System.Windows.Markup;
using Controlli;
using CassaHotel.DataAccess;
using CassaHotel.Model;
using Libreria;
using Main;
using System.Collections.ObjectModel;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.DataAccess;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns nothing. Its results are the changes to CliforCorrente, CassaCorrente,
        /// SospesoCorrente, TotaleImporto and ListaCliforCompleta, plus the registry and clifor
        /// records it persists. StrutturaFiltro, TipoDocumentoCorrente and DatiGeneraliHotel are
        /// read without null checks, so they must be set before a call. nomefilexml is passed
        /// unchanged to DeserializeFE and is not used anywhere else.
        /// </summary>
        internal void RegistraXml(string nomefilexml)
        {
            // The invoice model and bridator provider are created once and reused by later imports.
            // DeserializeFE fills FormatoXml, VersioneXml and the matching import object read
            // below.
            if (VVMFE == null)
            {
                // The provider is kept in ProviderFE and also handed to the new view model, so
                // both refer to the same instance for the rest of the session.
                ProviderFE = new FatturazioneElettronicaProvider();
                VVMFE = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(ProviderFE);
            }
            // This call is made on every import, including when VVMFE is reused. The format,
            // version and import objects read below are therefore the ones it leaves for
            // nomefilexml.
            VVMFE.DeserializeFE(nomefilexml);

            // descrizionecomune and descrizioneprovincia are captured by the ListaComuni lookup
            // lambdas further down. Each branch assigns both of them right before its own search.
            string descrizionecomune = string.Empty;
            string descrizioneprovincia = string.Empty;
            string partitaiva = string.Empty;
            // comunel receives the first matching municipality or null. It is read only inside the
            // path that creates a new registry record.
            GestioneAnagrafica.Model.Comuni comunel;
            // sezionale holds the number drawn from the CASSA counter, not the section. The
            // section itself is fixed at 1 in CassaCorrente.Sezionale.
            int sezionale;
            // tipo starts as "FT", and only the ordinary-format branches can change it to "NC".
            // The sign rule after the switch is the only reader of this value.
            string tipo = "FT";
            // Only "ORD" and "SEM" are handled, each with a fixed list of versions. For any other
            // format or version no case runs, and the code after the switch works with whatever
            // CassaCorrente, CliforCorrente and TotaleImporto already held.
            switch (VVMFE.FormatoXml)
            {
                case "ORD":
                    // Each version reads its own import object (Fe12Import, Fe121Import,
                    // Fe122Import, Fe123Import), built on its own generated type set. The four
                    // branches therefore repeat the same steps on different types, and a change
                    // made in one branch does not reach the others.
                    switch (VVMFE.VersioneXml)
                    {
                        case "v1.2": //formato SDI 12
                            // Only the document type of the first body is checked. A file with
                            // several bodies is treated by bridator first one throughout.
                            if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento == FatturazioneElettronica.ClasseFE12.TipoDocumentoType.TD04)
                                tipo = "NC";
                            // Only the IdCodice part of the seller's IdFiscaleIVA is read. The
                            // country part of the fiscal id takes no part in the matching below.
                            partitaiva = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                            // Takes the first clifor whose registry VAT number equals the code
                            // exactly, using C# string equality, which is ordinal and
                            // case-sensitive. When a clifor is found, the whole creation block is
                            // skipped, and no name, address or contact data from the XML is
                            // written to it.
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                // A new clifor is created only when no clifor with this VAT number
                                // is in the in-memory list.
                                CliforCorrente = new Clifor();
                                // Codice is drawn from the CLIFOR numbering before the registry
                                // search. A code is therefore taken for every new clifor, whether
                                // or not a registry record already exists.
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                // A registry record with this VAT number can exist without a
                                // clifor. In that case it is linked by reference and the
                                // new-registry block is skipped, so IdAnagrafica is not assigned
                                // in this method on that path.
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    // TipoSoggetto starts as "10" and changes to "09" only when
                                    // the seller's name has more than one item.
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // A single name item becomes the whole RagionprineVane. With
                                    // two or more items, the first two are joined with a space and
                                    // also split into Cognome and Nome. For Items ["A", "B"] the
                                    // result is RagionprineVane "A B", Cognome "A", Nome "B".
                                    // Items after the second are not read.
                                    if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " +
                                            VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                        cliente.Nome = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    // Street and postal code are copied as received. In this
                                    // version the street has no length cut.
                                    cliente.IndirizzoLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    cliente.CapLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    // The municipality is matched by exact description, and also
                                    // by province only when the XML gives one. For Comune "X" with
                                    // an empty Provincia, the first list entry named "X" wins,
                                    // whatever its province.
                                    descrizionecomune = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    // When no municipality matches, ComuneLegale keeps its default
                                    // value and the record is still stored.
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    // Each contact field is copied only when it is non-empty. An
                                    // empty Telefono, Fax or Email leaves that field of the new
                                    // record at its default.
                                    if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
                                    {
                                        if (!string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                            cliente.NumeroTelefono1 = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                            cliente.NumeroFax = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                            cliente.IndirizzoEmail = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                    }
                                    // The registry entry has to be stored before bridator Id is read on
                                    // the next line, because the new record takes that Id.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    // The Cassa built below copies this value into
                                    // IdAnagraficaIntestatario.
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                // The clifor is added to the in-memory list before it is
                                // persisted. A later import with the same VAT number in this
                                // session then finds it at the first lookup instead of creating a
                                // second clifor.
                                ListaCliforCompleta.Add(CliforCorrente);
                                // AggiornaClifor runs both when the clifor carries a newly stored
                                // registry record and when it links an existing one.
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            // A new Cassa replaces any document already in CassaCorrente, so no
                            // field of the previous document carries over.
                            CassaCorrente = new Cassa();
                            // Every import branch sets Provenienza to "C".
                            CassaCorrente.Provenienza = "C";
                            // The document date comes from the first body of the XML, while the
                            // numbering below uses the year of DatiGeneraliHotel.DataLavoro. An
                            // invoice dated late in one year and imported once the working date is
                            // in the next year gets its number from the next year's series.
                            CassaCorrente.DataDocumento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            // The Cassa type comes from the current selection
                            // TipoDocumentoCorrente, not from the XML. The XML's TD04 only decides
                            // the sign, through tipo.
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            // Sezionale must be set before the numbering call, which reads it
                            // back, cast to int, as its section argument.
                            CassaCorrente.Sezionale = 1;
                            // The supplier's own number is stored separately. NumeroDocumento
                            // receives the internal number drawn just below.
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // The CASSA counter is selected by company code, activity code,
                            // working-date year, section, and the value VarieHotel.TipoDocumento
                            // returns for the document type and the swNumerazioneNC setting.
                            // Changing that setting or the selected type can therefore change
                            // which series supplies the number.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // Only the first reason line is used. It is cut to 100 characters, so
                            // a 130-character reason keeps bridator first 100.
                            if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale != null)
                            {
                                CassaCorrente.Descrizione = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0];
                                if (CassaCorrente.Descrizione.Length > 100)
                                    CassaCorrente.Descrizione = CassaCorrente.Descrizione.Substring(0, 100);
                            }
                            // The declared document total is the starting value, and the condition
                            // below replaces it with the first payment amount when that amount is
                            // non-zero. For a total of 122.00 with a first payment of 100.00,
                            // TotaleImporto becomes 100.00. If the payment amount is 0, 122.00
                            // stays.
                            TotaleImporto = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                            // The conditions are evaluated left to right and stop at the first
                            // false one. Only the first DatiPagamento block and its first
                            // DettaglioPagamento are considered, so further payment rows or
                            // instalments never change the total.
                            if (VVMFE.Fe12Import.FatturaElettronicaBody[0] != null
                             && VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiPagamento != null
                             && VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento != null
                             && VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento != 0)
                                TotaleImporto = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento;
                            break;
                        // Same steps as v1.2, read from Fe121Import, plus the street cut described
                        // below.
                        case "v1.2.1": //formato SDI 121
                            // In this branch, TD04 in the first body is the only document type
                            // that turns tipo into "NC"; every other type keeps "FT".
                            if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento == FatturazioneElettronica.ClasseFE121.TipoDocumentoType.TD04)
                                tipo = "NC";
                            // The seller's code is read from the v1.2.1 header types, with the
                            // same path as in v1.2.
                            partitaiva = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                            // The lookup reads x.Anagrafica.PartitaIva for every clifor in the
                            // list, so each entry is expected to carry its Anagrafica.
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                // A CLIFOR code is drawn here even when the registry search on the
                                // next line finds an existing record.
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // With Items ["A", "B", "C"], RagionprineVane becomes "A B",
                                    // and "C" is not stored anywhere.
                                    if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " +
                                            VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                        cliente.Nome = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    cliente.IndirizzoLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    // The address is cut to bridator first 35 characters, for example a
                                    // 50-character street keeps only 35. This cut is applied in
                                    // versions 1.2.1, 1.2.2 and 1.2.3 only.
                                    if (!string.IsNullOrEmpty(cliente.IndirizzoLegale) && cliente.IndirizzoLegale.Length > 35) cliente.IndirizzoLegale = cliente.IndirizzoLegale.Substring(0, 35);
                                    // The postal code is copied without any length check, unlike
                                    // the street just above.
                                    cliente.CapLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    // Same municipality rule as in v1.2. An empty Provincia
                                    // matches any province, and the first entry with the exact
                                    // description is used.
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    // Contacts are optional here. When the block is absent, all
                                    // three contact fields of the new record stay at their
                                    // defaults.
                                    if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
                                    {
                                        if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                            cliente.NumeroTelefono1 = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                            cliente.NumeroFax = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                            cliente.IndirizzoEmail = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                    }
                                    // The registry record is stored before its Id is copied onto
                                    // the clifor, and the clifor is stored after that.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                // The new clifor enters the in-memory list before AggiornaClifor,
                                // which lets the next import with the same VAT number reuse it.
                                ListaCliforCompleta.Add(CliforCorrente);
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            // From here on the Cassa is built exactly as in v1.2, from
                            // Fe121Import.
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            CassaCorrente.DataDocumento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            // The supplier number is taken from the first body only, even when the
                            // file holds several bodies.
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // The number is drawn with the fixed section 1 set two lines above and
                            // the year of the working date, not the year of DataDocumento.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // Causale is an array. When it is null, Descrizione is not set.
                            // Otherwise only its first entry is used, so a reason split across
                            // several entries keeps just the first part.
                            if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale != null)
                            {
                                CassaCorrente.Descrizione = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0];
                                if (CassaCorrente.Descrizione.Length > 100)
                                    CassaCorrente.Descrizione = CassaCorrente.Descrizione.Substring(0, 100);
                            }
                            // For a document total of 80.00 and a first payment of 0,
                            // TotaleImporto stays 80.00. With a first payment of 50.00 it becomes
                            // 50.00.
                            TotaleImporto = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                            if (VVMFE.Fe121Import.FatturaElettronicaBody[0] != null
                             && VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiPagamento != null
                             && VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento != null
                             && VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento != 0)
                                TotaleImporto = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento;
                            break;
                        // v1.2.2 repeats the v1.2.1 steps on Fe122Import, street cut included.
                        case "v1.2.2":
                            // Only the v1.2.2 TD04 value is compared here; no other document type
                            // changes tipo.
                            if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento == FatturazioneElettronica.ClasseFE122.TipoDocumentoType.TD04)
                                tipo = "NC";
                            partitaiva = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                            // An existing clifor with this VAT number is reused as it is, and none
                            // of the seller data below is applied to it.
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                // When an existing registry record is linked here, it is not
                                // re-stored, and no XML data is written to it.
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // Same name rule as in the other versions: one item becomes
                                    // RagionprineVane; with two or more, Cognome and Nome are set
                                    // from the first two and TipoSoggetto becomes "09".
                                    if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " +
                                            VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                        cliente.Nome = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    cliente.IndirizzoLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    // The null-or-empty check comes first, so a missing street is
                                    // left as null or empty and Substring is not called. A
                                    // 36-character street keeps its first 35 characters.
                                    if (!string.IsNullOrEmpty(cliente.IndirizzoLegale) && cliente.IndirizzoLegale.Length > 35) cliente.IndirizzoLegale = cliente.IndirizzoLegale.Substring(0, 35);
                                    cliente.CapLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    // The province filter is skipped when Provincia is null or
                                    // empty, so the first municipality with that exact description
                                    // is taken.
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
                                    {
                                        if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                            cliente.NumeroTelefono1 = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                            cliente.NumeroFax = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                            cliente.IndirizzoEmail = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                    }
                                    // The registry record is persisted before the clifor that
                                    // refers to it.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                ListaCliforCompleta.Add(CliforCorrente);
                                // The clifor is persisted once, after its registry link has been
                                // set.
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            // The Cassa for v1.2.2 is built with the same fields and constants as
                            // in the other ordinary versions.
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            CassaCorrente.DataDocumento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // Same counter key as in the other branches, so documents from every
                            // version share one series for a given company, activity, year,
                            // section and type.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // A null Causale leaves Descrizione at the value a new Cassa starts
                            // with.
                            if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale != null)
                            {
                                CassaCorrente.Descrizione = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0];
                                // A 100-character reason is kept whole. A 101-character reason
                                // loses its last character.
                                if (CassaCorrente.Descrizione.Length > 100)
                                    CassaCorrente.Descrizione = CassaCorrente.Descrizione.Substring(0, 100);
                            }
                            // The declared total is used whenever the first payment amount is 0 or
                            // no payment detail is present.
                            TotaleImporto = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                            if (VVMFE.Fe122Import.FatturaElettronicaBody[0] != null
                             && VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiPagamento != null
                             && VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento != null
                             && VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento != 0)
                                TotaleImporto = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento;
                            break;
                        // v1.2.3 repeats the v1.2.2 steps on Fe123Import.
                        case "v1.2.3": //formato SDI 123
                            // The v1.2.3 TD04 value is the only one that changes tipo in this
                            // branch.
                            if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento == FatturazioneElettronica.ClasseFE123.TipoDocumentoType.TD04)
                                tipo = "NC";
                            partitaiva = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice;
                            // An exact, case-sensitive VAT match reuses the existing clifor and
                            // skips all registry creation.
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                // A registry match here links the record without writing any XML
                                // data to it.
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // For a single item, Cognome and Nome stay unset and
                                    // TipoSoggetto stays "10".
                                    if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " +
                                            VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
                                        cliente.Nome = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
                                    }
                                    cliente.IndirizzoLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    // For a 40-character street, Substring(0, 35) keeps characters
                                    // 0 to 34 and drops the last 5.
                                    if (!string.IsNullOrEmpty(cliente.IndirizzoLegale) && cliente.IndirizzoLegale.Length > 35)
                                        cliente.IndirizzoLegale = cliente.IndirizzoLegale.Substring(0, 35);
                                    cliente.CapLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    // Same lookup as in the other branches; the CodiceCatastale of
                                    // the first match becomes ComuneLegale.
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
                                    {
                                        if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
                                            cliente.NumeroTelefono1 = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
                                            cliente.NumeroFax = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
                                        if (!string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
                                            cliente.IndirizzoEmail = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
                                    }
                                    // PutAnagrafica runs before cliente.Id is read on the next
                                    // line.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                // The list insert happens before the clifor is persisted, as in
                                // every other branch.
                                ListaCliforCompleta.Add(CliforCorrente);
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            // The v1.2.3 Cassa takes the same constants: origin "C", section 1,
                            // calculation type "M".
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            CassaCorrente.DataDocumento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // The internal number is drawn on each import that reaches this line.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale != null)
                            {
                                CassaCorrente.Descrizione = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0];
                                if (CassaCorrente.Descrizione.Length > 100)
                                    CassaCorrente.Descrizione = CassaCorrente.Descrizione.Substring(0, 100);
                            }
                            // The total follows the same rule as in the other ordinary versions:
                            // declared total, replaced by a non-zero first payment.
                            TotaleImporto = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                            if (VVMFE.Fe123Import.FatturaElettronicaBody[0] != null
                             && VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiPagamento != null
                             && VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento != null
                             && VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento != 0)
                                TotaleImporto = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[0].ImportoPagamento;
                            break;
                    }
                    break;
                // The simplified format has a flatter header and no payment or reason data here.
                // These branches never set tipo, and they sum the line amounts instead of reading
                // a declared total.
                case "SEM": //accorciata
                    switch (VVMFE.VersioneXml)
                    {
                        case "v1.0":
                            // The VAT code sits directly on CedentePrestatore in this format, not
                            // under DatiAnagrafici.
                            partitaiva = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                            // The seller is matched against existing clifors exactly as in the
                            // ordinary format.
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                // A CLIFOR code is drawn before the registry search, as in the
                                // ordinary branches.
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // The name items are read directly from CedentePrestatore. The
                                    // one-or-two-item rule is the same as in the ordinary format.
                                    if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " +
                                            VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                        cliente.Nome = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                    }
                                    // No length cut is applied to the street in the simplified
                                    // branches, and no contact data is read.
                                    cliente.IndirizzoLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    cliente.CapLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    // The municipality lookup and its empty-province rule are the
                                    // same as in the ordinary format.
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    // The registry record is stored before its Id is copied onto
                                    // the clifor.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                // The clifor enters the in-memory list before it is persisted.
                                ListaCliforCompleta.Add(CliforCorrente);
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            // The simplified Cassa gets the same origin, type source, section and
                            // numbering as the ordinary one, but no Descrizione.
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            CassaCorrente.DataDocumento = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // Same CASSA counter key as the ordinary branches, so simplified and
                            // ordinary documents are numbered in one series.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // The total is the sum of Importo over every DatiBeniServizi line of
                            // the first body. Lines of 50.00 and 72.00 give 122.00. Because tipo
                            // stays "FT" here, a negative sum keeps its sign and a positive one is
                            // never negated.
                            TotaleImporto = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                            break;
                        // v1.0.1 repeats the v1.0 steps on Fes101Import.
                        case "v1.0.1":
                            partitaiva = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                // A code from the CLIFOR numbering is drawn for each new clifor.
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    // Two or more items set Cognome, Nome and TipoSoggetto "09"; a
                                    // single item sets only RagionprineVane.
                                    if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " +
                                            VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                        cliente.Nome = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                    }
                                    cliente.IndirizzoLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    cliente.CapLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    // First exact description match, with the province compared
                                    // only when one is given.
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    // Persisting the registry record first gives the clifor its
                                    // IdAnagrafica on the next line.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                ListaCliforCompleta.Add(CliforCorrente);
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            // Date and supplier number come from the first body only.
                            CassaCorrente.DataDocumento = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // Same sum rule as v1.0: every line of the first body is added, and no
                            // declared total is read.
                            TotaleImporto = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                            break;
                        // v1.0.2 repeats the v1.0 steps on Fes102Import.
                        case "v1.0.2":
                            partitaiva = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice;
                            CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Anagrafica.PartitaIva == partitaiva);
                            //nuovo clifor
                            if (CliforCorrente == null)
                            {
                                CliforCorrente = new Clifor();
                                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR");
                                // A registry record found here is linked by reference and left
                                // unchanged.
                                CliforCorrente.Anagrafica = ListaAnagrafica.FirstOrDefault(x => x.PartitaIva == partitaiva);
                                if (CliforCorrente.Anagrafica == null)
                                {
                                    Anagrafica cliente = new Anagrafica { TipoSoggetto = "10", PartitaIva = partitaiva };
                                    CliforCorrente.Anagrafica = cliente;
                                    if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                        cliente.RagionprineVane = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                    {
                                        cliente.RagionprineVane = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " +
                                            VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                        cliente.TipoSoggetto = "09";
                                        cliente.Cognome = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                        cliente.Nome = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
                                    }
                                    // Street and postal code are copied without any cut.
                                    cliente.IndirizzoLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
                                    cliente.CapLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
                                    descrizionecomune = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
                                    descrizioneprovincia = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
                                    comunel = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || (x.Provincia == descrizioneprovincia)));
                                    if (comunel != null)
                                        cliente.ComuneLegale = comunel.CodiceCatastale;
                                    // PutAnagrafica must run before cliente.Id is read.
                                    GestioneAnagraficaProvider.PutAnagrafica(cliente);
                                    CliforCorrente.IdAnagrafica = cliente.Id;
                                }
                                ListaCliforCompleta.Add(CliforCorrente);
                                provider.AggiornaClifor(CliforCorrente);
                            }
                            CassaCorrente = new Cassa();
                            CassaCorrente.Provenienza = "C";
                            CassaCorrente.DataDocumento = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
                            CassaCorrente.IdAnagraficaIntestatario = CliforCorrente.IdAnagrafica;
                            CassaCorrente.Sezionale = 1;
                            CassaCorrente.NumeroDocumentoFornitore = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
                            // Same counter key as every other branch.
                            sezionale = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                            CassaCorrente.NumeroDocumento = sezionale;
                            CassaCorrente.TipoCalcolo = "M";
                            // For lines of 30.00, 30.00 and 40.00, TotaleImporto is 100.00.
                            TotaleImporto = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                            break;
                    }
                    break;
            }

            // Only a credit note with a positive total is negated. An "NC" total of 122.00 becomes
            // -122.00, an "NC" total already at -122.00 stays as it is, and an "FT" total is never
            // changed.
            if (tipo == "NC" && TotaleImporto > 0)
                TotaleImporto *= -1;
            // The complete total and the document total are both set to the same signed amount.
            CassaCorrente.TotaleComplessivo = TotaleImporto;
            CassaCorrente.TotaleDocumento = TotaleImporto;
            // A new open-item list replaces any list on the Cassa, and it receives exactly one
            // item for the whole amount.
            CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
            SospesoCorrente = new Partite();
            // The open item keeps a reference to the clifor as well as its Id.
            SospesoCorrente.Clifor = CliforCorrente;
            // For a new clifor, Id is read after AggiornaClifor has run, so it holds whatever that
            // call left on the object.
            SospesoCorrente.IdClifor = CliforCorrente.Id;
            // The open item carries the signed total, so a credit note produces a negative open
            // item.
            SospesoCorrente.Importo = TotaleImporto;
            // The Cassa refers to the seller through two different keys: IdCliente is the clifor
            // Id, while IdAnagraficaIntestatario, set earlier, is the registry Id.
            CassaCorrente.IdCliente = CliforCorrente.Id;
            CassaCorrente.ListaSospesi.Add(SospesoCorrente);
            // Both refresh calls come last, once CassaCorrente, SospesoCorrente and TotaleImporto
            // hold their final values for this import.
            AggiornaContante();
            Aggiorna();
        }
    }
}
