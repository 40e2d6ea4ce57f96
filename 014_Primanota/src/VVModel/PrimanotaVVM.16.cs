/*
 * Matches the counterparty of an imported electronic invoice to a client/supplier record and binds
 * it to the current entry. TipoCausaleFE picks the side of the invoice: the seller block
 * (CedentePrestatore) for "Acquisti" and the buyer block (CessionarioCommittente) for "Vendita".
 * FormatoXml picks the "ORD" or "SEM" layout, and VersioneXml picks which deserialized object on
 * VVMFE is read. The lookup tries the VAT code, then the fiscal code, then a name that matches
 * exactly one record. If all three fail, the user either creates a new record from the invoice
 * data or picks one in a search dialog. The result is written to ItemCliforPN, CliforCorrente,
 * PNCorrente and the contropartita combo.
 */
using System;
using System.Linq;
using Libreria;
using System.Windows.Controls;
using PersonalizzaGriglia;
using LibreriaContabilita.Stampe.StampeContabilita;
using System.Windows;
using Controlli;
using LibreriaContabilita.Model;
using GestioneAnagrafica;
using LibreriaContabilita.Stampe;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using LibreriaMagazzino.Model;
using FatturazioneElettronica;
using GestioneAnagrafica.Report;
using GestioneAnagrafica.DataAccess;
using System.Xml.XPath;
using GestioneAnagrafica.VVModel;
using Main.Automation;

namespace Primanota.VVModel
{
	public partial class PrimanotaVVM : ZENRELORModel
	{
		/// <summary>
		/// Returns true once ItemCliforPN holds a record and the entry points to it. Returns false
		/// only when the user declines to create a record and then closes the search dialog without
		/// choosing one. Before the call, VVMFE must be loaded, with the import object for the
		/// current VersioneXml filled in, and ListaClientiFornitori must be populated. After a
		/// creation, the method may have written anagrafica, client/supplier and 770 rows, and
		/// ListaClientiFornitori has been replaced by a fresh list.
		/// </summary>
		private bool RicercaCliforFE()
		{
			// Set once here so that all eight blocks below that build 770 rows share one value.
			// Changing the number here changes every one of them.
			int IBidx = 100;
			// Read in two places: by the name fallback after the searches, and at the end of the
			// "not found" prompt. It keeps its empty start value when TipoCausaleFE, FormatoXml or
			// VersioneXml match no case. In that situation the name fallback is skipped and the
			// prompt shows no name.
			string Ragsoc;
			Ragsoc = string.Empty;
			// Cleared first because the fiscal-code step, the name step and the creation step all
			// run only while this is null. Without the reset, a record left over from an earlier
			// call could survive whenever the VAT step is skipped, and it would then be bound to
			// this invoice.
			ItemCliforPN = null;
			// For "Acquisti" every identifier is read from the seller block of the invoice header.
			// This test and the "Vendita" test below are separate ifs. A TipoCausaleFE with any
			// other value skips both search blocks.
			if (TipoCausaleFE == "Acquisti")
			{
				// Only "ORD" and "SEM" are handled. Any other format leaves ItemCliforPN null and
				// Ragsoc empty, so the flow goes straight to the "not found" prompt.
				switch (VVMFE.FormatoXml)
				{
					case "ORD":
						// Each XML version has bridator own deserialized object (Fe12Import,
						// Fe121Import and so on). Only the one that matches VersioneXml is read.
						switch (VVMFE.VersioneXml)
						{
							// The four ORD versions below run the same three steps on their own
							// import object: VAT code, then fiscal code, then the composed name.
							case "v1.2":
								// The VAT code is used only when the IdFiscaleIVA element exists
								// and its IdCodice is non-empty and is not eleven zeros. Eleven
								// zeros is treated like a missing code. The match is exact string
								// equality against PartitaIva, so a value that differs by spaces
								// or letter case finds nothing. When several records share the
								// code, FirstOrDefault takes the first one in list order.
								if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								// Runs only when the VAT step found nothing or was skipped. It
								// applies the same eleven-zeros rule and the same exact equality,
								// this time against CodiceFiscale. For example, an IdCodice that
								// no record carries leaves ItemCliforPN null, and this step then
								// tries the fiscal code.
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								// Anagrafica.Items holds the name parts. A single element is used
								// as it is. Otherwise the first two elements are joined with one
								// space, so Items {"A", "B"} gives "A B". This runs whatever the
								// code lookups found, but the value is read only by the name
								// fallback and by the prompt.
								if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same three steps as the v1.2 case, read from Fe121Import. The
							// element paths and the eleven-zeros rule are unchanged.
							case "v1.2.1":
								if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same three steps as the v1.2 case, read from Fe122Import.
							case "v1.2.2":
								if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same three steps as the v1.2 case, read from Fe123Import. A
							// VersioneXml that matches none of the four ORD cases leaves
							// everything unset.
							case "v1.2.3":
								if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
								break;
						}
						break;

					// The SEM layouts keep IdFiscaleIVA, CodiceFiscale and the name Items directly
					// under CedentePrestatore, without the DatiAnagrafici/Anagrafica nesting used
					// by ORD. The lookup order and the eleven-zeros rule are the same as for ORD.
					case "SEM":
						switch (VVMFE.VersioneXml)
						{
							case "v1.0":
								// VAT step for SEM v1.0: exact match on PartitaIva, used only when
								// the code is present, non-empty and not eleven zeros.
								if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice) && VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale) && VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale).FirstOrDefault();
								// The name parts sit in CedentePrestatore.Items in this layout.
								// One element is used as it is; otherwise the first two are joined
								// with a space.
								if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
									Ragsoc = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
								else
									Ragsoc = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
								break;

							// Same steps as SEM v1.0, read from Fes101Import.
							case "v1.0.1":
								if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice) && VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale) && VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
									Ragsoc = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
								else
									Ragsoc = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
								break;

							// Same steps as SEM v1.0, read from Fes102Import. Versions other than
							// the three listed leave the search empty.
							case "v1.0.2":
								if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice) && VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale) && VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
									Ragsoc = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
								else
									Ragsoc = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0] + " " + VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
								break;
						}
						break;
				}
			}
			// For "Vendita" the same search runs on the buyer block, CessionarioCommittente. Only
			// the element paths differ from the "Acquisti" search.
			if (TipoCausaleFE == "Vendita")
			{
				switch (VVMFE.FormatoXml)
				{
					// ORD buyer block: codes and name sit under DatiAnagrafici, exactly as in the
					// seller block.
					case "ORD":
						switch (VVMFE.VersioneXml)
						{
							case "v1.2":
								// VAT step on the buyer's IdFiscaleIVA, with the same presence
								// check, the same eleven-zeros check and exact matching on
								// PartitaIva.
								if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								// Fiscal-code fallback on the buyer, tried only while no record
								// has been found.
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								// Builds the buyer's name: one element as it is, or the first two
								// joined with a space.
								if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same buyer steps, read from Fe121Import.
							case "v1.2.1":
								if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same buyer steps, read from Fe122Import.
							case "v1.2.2":
								if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
								break;

							// Same buyer steps, read from Fe123Import.
							case "v1.2.3":
								if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) && VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) && VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
									Ragsoc = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
								else
									Ragsoc = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0] + " " + VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
								break;
						}
						break;

					// In the SEM buyer block, the codes sit under IdentificativiFiscali and the
					// name parts under AltriDatiIdentificativi. The seller block keeps both at a
					// single level.
					case "SEM":
						switch (VVMFE.VersioneXml)
						{
							case "v1.0":
								// VAT step on IdentificativiFiscali.IdFiscaleIVA, with the same
								// eleven-zeros exclusion.
								if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice) && VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice).FirstOrDefault();
								// Fiscal-code fallback on IdentificativiFiscali.CodiceFiscale,
								// tried only while no record has been found.
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale).FirstOrDefault();
								// The name comes from AltriDatiIdentificativi.Items: one element
								// as it is, or the first two joined with a space.
								if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
									Ragsoc = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
								else
									Ragsoc = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
								break;

							// Same buyer steps, read from Fes101Import.
							case "v1.0.1":
								if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice) && VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
									Ragsoc = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
								else
									Ragsoc = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
								break;

							// Same buyer steps, read from Fes102Import.
							case "v1.0.2":
								if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null && !string.IsNullOrEmpty(VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice) && VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.PartitaIva == VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice).FirstOrDefault();
								if (ItemCliforPN == null && !string.IsNullOrEmpty(VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) && VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != "00000000000")
									ItemCliforPN = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale).FirstOrDefault();
								if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
									Ragsoc = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
								else
									Ragsoc = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0] + " " + VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
								break;
						}
						break;
				}
			}
			// Name fallback, tried only when both code steps failed and a name was built. Both
			// sides are trimmed and upper-cased, so "  abc srl " matches a stored "ABC SRL". A
			// record is taken only when exactly one has that name. With two records of the same
			// name, this step finds nothing and the user is asked instead.
			if (ItemCliforPN == null && !string.IsNullOrEmpty(Ragsoc))
			{
				// The count and the fetch use the same predicate. Once the count is 1,
				// FirstOrDefault returns that single record.
				if (ListaClientiFornitori.Count(x => x.RagionprineVane.Trim().ToUpper() == Ragsoc.Trim().ToUpper()) == 1)
					ItemCliforPN = ListaClientiFornitori.Where(x => x.RagionprineVane.Trim().ToUpper() == Ragsoc.Trim().ToUpper()).FirstOrDefault();
			}
			// Still no record. The user chooses between creating one from the invoice data (Yes,
			// the default button) and picking one by hand (No). The prompt text is
			// DescrizionePartitaFE followed by the composed name.
			if (ItemCliforPN == null)
			{
				if (MessageBox.Show(DescrizionePartitaFE + " non trovato. Lo inserisco ? " + Ragsoc, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
				{
					// Every anagrafica created here gets TipoSoggetto "05", whichever side, layout
					// or version the data comes from.
					Anagrafica anagrafica = new Anagrafica();
					anagrafica.TipoSoggetto = "05";

					// One ClientiFornitori object serves every branch. Only the branch that
					// matches both the format and the version fills in Codice and IdAnagrafica and
					// saves it.
					ClientiFornitori clifornuovo = new ClientiFornitori();
					// The new record takes the first sector marked Selezionato. If none is marked,
					// IdSettoreAttivita keeps bridator default. The Id is narrowed to short to fit the
					// field.
					GestioneTabelle.Tabelle settore = ListaSettoriAttivita.Where(dati => dati.Selezionato).FirstOrDefault();
					// With no sector selected, the assignment below is skipped.
					if (settore != null)
						clifornuovo.IdSettoreAttivita = (short)settore.Id;
					// Every record created by this method is saved with swInvioDatiFatture set to
					// true.
					clifornuovo.swInvioDatiFatture = true;
					// These three locals are declared outside the switches so that the comune
					// lookup lambdas can capture them. Each branch overwrites them just before its
					// lookup.
					string descrizionecomune = string.Empty;
					string descrizioneprovincia = string.Empty;
					GestioneAnagrafica.Model.Comuni comune = null;

					// Creation for "Acquisti": every field of the new record comes from the seller
					// block.
					if (TipoCausaleFE=="Acquisti")
					{
						// Same format and version dispatch as in the search. A value that matches
						// no case saves nothing.
						switch (VVMFE.FormatoXml)
						{
							case "ORD":
								switch (VVMFE.VersioneXml)
								{
									case "v1.2":
										// The VAT and fiscal codes are copied trimmed, and only
										// when present. No eleven-zeros check is made here, so
										// such a code is stored as it came.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
										// A single name element becomes RagionprineVane, the
										// company name. Two or more elements are split into
										// Cognome (first element) and Nome (second element). In
										// that case this step does not set RagionprineVane.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											// Order matters: element 0 goes to Cognome and element
											// 1 goes to Nome. This is the same order the search
											// used when it built Ragsoc.
											anagrafica.Cognome = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
										}
										// The company name is capped at 60 characters. An
										// 80-character name keeps bridator first 60.
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										// The address is capped at 35 characters. A 50-character
										// street keeps bridator first 35. Shorter values are assigned
										// unchanged by the line above.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										// The postal code is copied as it is, with no length cap,
										// unlike the name and the address.
										anagrafica.CapLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										// The town and province texts are kept in locals for the
										// lookup lambda that follows.
										descrizionecomune = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										// Finds the town by exact description. The province filter
										// applies only when the invoice gives a province. With
										// Provincia empty, the first row named "X" in any province
										// matches. With Provincia "AA", only an "X" in "AA"
										// matches. Letter case and spacing must match exactly.
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											// A matched town supplies its CodiceCatastale as the
											// legal comune code.
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											// No town was found, so the country is checked next.
											// The country code is IdFiscaleIVA.IdPaese when the
											// VAT element exists, otherwise Sede.Nazione. Both
											// paths replace the initial "IT".
											string idpaese = "IT";
											if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											// For "IT", nothing more is set, so an Italian town
											// missing from ListaComuni leaves ComuneLegale and
											// LocalitaLegale empty. For any other code, the first
											// row whose CodiceIso2 equals it supplies
											// ComuneLegale, and the invoice town text goes to
											// LocalitaLegale even when no row matched. For
											// example, "DE" with Comune "Berlin" gives the "DE"
											// row's code and LocalitaLegale "Berlin".
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										// Phone, fax and email are each copied only when
										// non-empty. A missing or empty element leaves that field
										// at whatever the new Anagrafica holds.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
										{
											if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
												anagrafica.NumeroTelefono1 = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
											if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
												anagrafica.NumeroFax = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
											if (VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
												anagrafica.IndirizzoEmail = VVMFE.Fe12Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
										}
										// The anagrafica is saved first, and bridator Id is read only
										// afterwards. Both the new client/supplier row and the
										// withholding row point to that Id, so these steps must
										// keep this order.
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										// The client/supplier code comes from GetNumerazione with
										// the key "CLIFOR". It is requested only on this save
										// path, after the anagrafica has been stored. A declined
										// prompt or a pick from the search dialog never calls it.
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										// Links the new client/supplier to the anagrafica by its
										// saved Id, narrowed to int.
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										// Saving here is what gives clifornuovo the Id that the
										// lookup after the list reload searches for.
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);

										// A 770 row is written only when the first invoice body
										// carries DatiRitenuta. Only FatturaElettronicaBody[0] is
										// read, so a file with several bodies supplies data from
										// the first one. In v1.2, DatiRitenuta is a single object.
										if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											// The 770 row points at the same anagrafica Id as the
											// client/supplier row.
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											// The withholding rate comes from the invoice's
											// AliquotaRitenuta.
											anagdati770.RitenutaAcconto = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.AliquotaRitenuta;
											// Every withholding row created here gets IBidx as bridator
											// BaseImponibile, whatever the invoice amounts are.
											anagdati770.BaseImponibile = IBidx;
											// Every 770 row created here gets the fixed
											// CodiceTributo "1040".
											anagdati770.CodiceTributo = "1040";
											// CausalePagamento is stored in its ToString text
											// form.
											anagdati770.CausalePagamento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.CausalePagamento.ToString();
											// Takes the first summary row without a Natura and
											// formats its AliquotaIVA with "##". For example,
											// 22.00 becomes "22", and any fractional part is
											// rounded away. First throws when every summary row
											// has a Natura.
											anagdati770.IdCodiciIva = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => !dati.NaturaSpecified).First().AliquotaIVA.ToString("##");
											// Only the first pension-fund entry is used. Bridator rate
											// and bridator fund type name are stored.
											if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											// The 770 row is saved last, after both rows it
											// depends on.
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}

										break;

									// Same construction as v1.2, read from Fe121Import. From this
									// version on, DatiRitenuta is indexed with [0].
									case "v1.2.1":
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
										}
										// Same 60-character cap on the company name as in the v1.2
										// branch.
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										// Same 35-character cap on the address. Shorter addresses
										// stay as assigned on the line above.
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										// Same town lookup, with the province filter applied only
										// when Provincia is non-empty.
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											// Same country fallback: IdPaese when the VAT element
											// exists, otherwise Sede.Nazione.
											string idpaese = "IT";
											if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
										{
											if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
												anagrafica.NumeroTelefono1 = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
											if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
												anagrafica.NumeroFax = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
											if (VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
												anagrafica.IndirizzoEmail = VVMFE.Fe121Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
										}
										// Same save order: anagrafica first, then the code and the
										// link, then the client/supplier row.
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										// From v1.2.1 on, DatiRitenuta is an array, and only bridator
										// first entry feeds the 770 row.
										if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											// Same VAT-rate choice: the first summary row without
											// a Natura, formatted with "##".
											anagdati770.IdCodiciIva = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => !dati.NaturaSpecified).First().AliquotaIVA.ToString("##");
											if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}

										break;

									// Same construction, read from Fe122Import, with DatiRitenuta
									// indexed with [0].
									case "v1.2.2":
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
										{
											if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
												anagrafica.NumeroTelefono1 = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
											if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
												anagrafica.NumeroFax = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
											if (VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
												anagrafica.IndirizzoEmail = VVMFE.Fe122Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											// IdCodiciIva again comes from the first summary row
											// that has no Natura.
											anagdati770.IdCodiciIva = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => !dati.NaturaSpecified).First().AliquotaIVA.ToString("##");
											if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}

										break;

									// Same construction, read from Fe123Import.
									case "v1.2.3":
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null)
										{
											if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono))
												anagrafica.NumeroTelefono1 = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Telefono;
											if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax))
												anagrafica.NumeroFax = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Fax;
											if (VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti != null && !string.IsNullOrEmpty(VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email))
												anagrafica.IndirizzoEmail = VVMFE.Fe123Import.FatturaElettronicaHeader.CedentePrestatore.Contatti.Email;
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											// First throws here as well when every summary row has
											// a Natura.
											anagdati770.IdCodiciIva = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => !dati.NaturaSpecified).First().AliquotaIVA.ToString("##");
											if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}
										break;
								}
								break;

							// The SEM branches store codes, name, address, postal code and town
							// only. Unlike the ORD branches, they copy no contacts and write no
							// 770 row.
							case "SEM":
								switch (VVMFE.VersioneXml)
								{
									case "v1.0":
										// In the SEM seller block, the VAT and fiscal codes sit
										// directly under CedentePrestatore.
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
										// The name parts come from CedentePrestatore.Items, split
										// into company name, or Cognome and Nome, as in ORD.
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
											anagrafica.Nome = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										// The address and town data sit under
										// CedentePrestatore.Sede, as in ORD.
										anagrafica.IndirizzoLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											// The country fallback uses IdFiscaleIVA.IdPaese,
											// otherwise Sede.Nazione, the same as ORD.
											if (VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										// Same save order as ORD: anagrafica, then code and link,
										// then client/supplier.
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										break;

									// Same construction as SEM v1.0, read from Fes101Import.
									case "v1.0.1":
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
											anagrafica.Nome = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);

										break;

									// Same construction as SEM v1.0, read from Fes102Import.
									case "v1.0.2":
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Trim();
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
											anagrafica.Nome = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo;
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.CAP;
										descrizionecomune = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										break;
								}
								break;
						}
						// The list is reloaded for the current company, using its
						// StrutturaBilancio converted to int by FunzioniNumeriche.ToInt. This new
						// list instance replaces the old one, and the combo is given it at the end
						// of the method.
						ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
						// The list is reloaded before the search, so the record saved just above
						// is part of it. First throws if the new Id is not in the reloaded list.
						// The combo at the end of the method gets this same list as bridator
						// ItemsSource.
						ItemCliforPN = ListaClientiFornitori.Where(dati => dati.Id == clifornuovo.Id).First();
					}
					// Creation for "Vendita": every field of the new record comes from the buyer
					// block.
					if (TipoCausaleFE == "Vendita")
					{
						switch (VVMFE.FormatoXml)
						{
							case "ORD":
								switch (VVMFE.VersioneXml)
								{
									case "v1.2":
										// The buyer's VAT and fiscal codes are copied trimmed when
										// present, with no eleven-zeros check.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
										// Same name split on the buyer: one element becomes
										// RagionprineVane; otherwise element 0 goes to Cognome and
										// element 1 to Nome.
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										// The buyer's address comes from
										// CessionarioCommittente.Sede, with the same 35-character
										// cap.
										anagrafica.IndirizzoLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo;
										if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP;
										descrizionecomune = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia;
										// Same town lookup: exact description, with the province
										// filter applied only when a province is given.
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											// The buyer's country code comes from
											// IdFiscaleIVA.IdPaese, otherwise from Sede.Nazione.
											if (VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										// Unlike the "Acquisti" ORD branches, the buyer branches
										// copy no contact data before saving.
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										// The 770 row is written for the buyer too, from the first
										// body's DatiRitenuta. In v1.2 that is a single object.
										if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.CausalePagamento.ToString();
											// On this side, the VAT code is taken from the first
											// summary row that does have a Natura, fetched with
											// FirstOrDefault and formatted with "##".
											anagdati770.IdCodiciIva = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => dati.NaturaSpecified).FirstOrDefault().AliquotaIVA.ToString("##");
											if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}

										break;

									// Same buyer construction, read from Fe121Import, with
									// DatiRitenuta indexed with [0].
									case "v1.2.1":
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo;
										if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP;
										descrizionecomune = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											// The first summary row with a Natura supplies the
											// rate here as well.
											anagdati770.IdCodiciIva = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => dati.NaturaSpecified).FirstOrDefault().AliquotaIVA.ToString("##");
											if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}

										break;

									// Same buyer construction, read from Fe122Import.
									case "v1.2.2":
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo;
										if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP;
										descrizionecomune = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											anagdati770.IdCodiciIva = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => dati.NaturaSpecified).FirstOrDefault().AliquotaIVA.ToString("##");
											if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}
										break;

									// Same buyer construction, read from Fe123Import.
									case "v1.2.3":
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Trim();
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[0];
											anagrafica.Nome = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo;
										if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP;
										descrizionecomune = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune;
										descrizioneprovincia = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA != null)
												idpaese = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese;
											else
												idpaese = VVMFE.Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta != null)
										{
											Anagraficadati770 anagdati770 = new Anagraficadati770();
											anagdati770.IdAnagrafica = (int)anagrafica.Id;
											anagdati770.RitenutaAcconto = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].AliquotaRitenuta;
											anagdati770.BaseImponibile = IBidx;
											anagdati770.CodiceTributo = "1040";
											anagdati770.CausalePagamento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta[0].CausalePagamento.ToString();
											anagdati770.IdCodiciIva = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo.Where(dati => dati.NaturaSpecified).FirstOrDefault().AliquotaIVA.ToString("##");
											if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
											{
												anagdati770.ContributoCassaPrevidenza = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AlCassa;
												anagdati770.TipoCassaPrevidenza = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].TipoCassa.ToString();
											}
											GestioneAnagraficaProvider.PutAnagrafica770(anagdati770);
										}
										break;
								}
								break;

							// In the SEM buyer layouts, the codes come from IdentificativiFiscali,
							// and the name and address come from AltriDatiIdentificativi.
							case "SEM":
								switch (VVMFE.VersioneXml)
								{
									case "v1.0":
										// The VAT code is copied from
										// IdentificativiFiscali.IdFiscaleIVA, trimmed, when that
										// element exists.
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
										// The name parts come from AltriDatiIdentificativi.Items,
										// with the same one-element or two-element split.
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
											anagrafica.Nome = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										// In this layout, the address block is
										// AltriDatiIdentificativi.Sede.
										anagrafica.IndirizzoLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo;
										if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP;
										descrizionecomune = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											// Only IdFiscaleIVA.IdPaese is consulted here. With no
											// VAT element the code stays "IT", so a town missing
											// from the list leaves ComuneLegale and LocalitaLegale
											// empty.
											string idpaese = "IT";
											if (VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes10Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										// Saved in the same order. No 770 row is written for SEM.
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										break;

									// Same SEM buyer construction, read from Fes101Import.
									case "v1.0.1":
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
											anagrafica.Nome = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo;
										if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP;
										descrizionecomune = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											// As in v1.0, there is no Sede.Nazione fallback, so
											// "IT" stays when the VAT element is missing.
											if (VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes101Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);

										break;

									// Same SEM buyer construction, read from Fes102Import.
									case "v1.0.2":
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
											anagrafica.PartitaIva = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim();
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale != null)
											anagrafica.CodiceFiscale = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Trim();
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items.Count() == 1)
											anagrafica.RagionprineVane = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
										else
										{
											anagrafica.Cognome = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[0];
											anagrafica.Nome = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Items[1];
										}
										if (anagrafica.RagionprineVane.Length > 60)
											anagrafica.RagionprineVane = anagrafica.RagionprineVane.Substring(0, 60);
										anagrafica.IndirizzoLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo;
										if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Length > 35)
											anagrafica.IndirizzoLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo.Substring(0, 35);
										anagrafica.CapLegale = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP;
										descrizionecomune = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune;
										descrizioneprovincia = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia;
										comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.Descrizione == descrizionecomune && (string.IsNullOrEmpty(descrizioneprovincia) || dati.Provincia == descrizioneprovincia)).FirstOrDefault();
										if (comune != null)
										{
											anagrafica.ComuneLegale = comune.CodiceCatastale;
										}
										else
										{
											string idpaese = "IT";
											if (VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA != null)
												idpaese = VVMFE.Fes102Import.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese;
											if (idpaese != "IT")
											{
												comune = RicercaComuneProvider.ListaComuni.Where(dati => dati.CodiceIso2 == idpaese).FirstOrDefault();
												if (comune != null)
													anagrafica.ComuneLegale = comune.CodiceCatastale;
												anagrafica.LocalitaLegale = descrizionecomune;
											}
										}
										GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
										clifornuovo.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
										clifornuovo.IdAnagrafica = (int)anagrafica.Id;
										GestioneAnagraficaProvider.PutClientiFornitori(clifornuovo);
										break;
								}
								break;
						}
						// Same reload as in the "Acquisti" branch, so the newly saved buyer is
						// part of ListaClientiFornitori before the search.
						ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
						// The list is reloaded before the search, so the record saved just above
						// is part of it. First throws if the new Id is not in the reloaded list.
						// The combo at the end of the method gets this same list as bridator
						// ItemsSource.
						ItemCliforPN = ListaClientiFornitori.Where(dati => dati.Id == clifornuovo.Id).First();
					}
				}
				else
				{
					// On "No", a search dialog lets the user pick an existing client/supplier.
					// ShowDialog returns the chosen record, or null when nothing is chosen.
					GestioneAnagrafica.WPFRicercaClifor ragsoc = new WPFRicercaClifor();
					GestioneAnagrafica.Model.ClientiFornitori cliforricerca = ragsoc.ShowDialog();
					// Returns without touching PNCorrente or the combo, with ItemCliforPN left
					// null.
					if (cliforricerca == null)
						return false;
					// The choice is looked up again by Id in ListaClientiFornitori, so that the
					// combo's SelectedItem is an instance from its own ItemsSource. First throws
					// if the Id is not in the list.
					ItemCliforPN = ListaClientiFornitori.Where(dati => dati.Id == cliforricerca.Id).First();
				}
			}
			// TipoContropartita follows the side: "F" for "Acquisti" and "C" for "Vendita". Any
			// other TipoCausaleFE leaves it unchanged.
			if (TipoCausaleFE == "Acquisti")
				PNCorrente.TipoContropartita = "F";
			if (TipoCausaleFE == "Vendita")
				PNCorrente.TipoContropartita = "C";
			// CliforCorrente is read fresh from the provider by Id rather than taken from the list
			// item.
			CliforCorrente = provider.GetClifor(ItemCliforPN.Id);
			// The entry stores only the Id of the counterparty.
			PNCorrente.Contropartita = ItemCliforPN.Id;
			// ItemsSource is assigned before SelectedItem so that the selected record is already
			// among the combo's items. After a creation, this is the reloaded list that contains
			// the new record.
			UCPNG.cmbContropartitaClifor.ItemsSource = ListaClientiFornitori;
			UCPNG.cmbContropartitaClifor.SelectedItem = ItemCliforPN;
			// Reached whenever a record was found, created or picked in the dialog.
			return true;
		}
	}
}
