/*
 * Fills the VAT summary of an electronic invoice from a Parcella's detail lines, grouping by VAT
 * code and adding any pension-fund contribution to the matching group. It reads the instance
 * members CliforFE and DatiAnnualiFE, so both must be loaded first, and fe must already have a
 * first body with DatiBeniServizi and DatiGenerali. The file also declares an XML resolver that
 * redirects mapped relative URIs to a cache base, a P/Invoke wrapper for the Windows
 * SetDefaultPrinter call, and a WebClient with a per-request timeout.
 */
using System;
using System.ComponentModel.Design;
using System.Transactions;
using System.Windows;
using System.Xml;
using Libreria;
using System.Web;
using Control = System.Windows.Controls.Control;
using TextBox = System.Windows.Controls.TextBox;
using System.Net;
using System.Dynamic;
using System.Net.Http;
using FatturazioneElettronica.Model;
using LibreriaWS.WSAttivazioni;
using System.Collections.Specialized;
using System.Windows.Controls;
using System.Windows.Forms;
using System.Timers;

namespace FatturazioneElettronica.VVModel
{
    using System;
    using System.Collections.Generic;
    
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Transactions;
    using System.Security.Cryptography.X509Certificates;
    using System.Security.Cryptography;
    

    using Libreria;
    using Newtonsoft.Json;
    using OpenPop.Mime;
    using System.Net.Http.Json;
    using System.Net.Http.Headers;
    using System.Xml.Serialization;
    using ClasseFE123;
    using System.Xml;
    using System.IO.Compression;
    using Org.BouncyCastle.Utilities;
    using System.Runtime.Serialization.Json;
    using LibreriaContabilita.DataAccess;
    using System.ComponentModel.Design.Serialization;

    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
		/// <summary>
		/// Replaces any summary already on the first body with one DatiRiepilogo entry per distinct
		/// CodiceIva.
		/// </summary>
		private void TotaliIvaParcellazione(FatturaElettronicaType fe, LibreriaPaghe.Model.Parcella movimento)
		{
            // For example, lines (Valore 10, Quantita 2, code X), (5, 1, X) and (100, 1, Y) give
            // two groups: X with 25 and Y with 100.
            var riepilogo = movimento.ListaDettaglio.GroupBy(p => p.CodiceIva)
                .Select(g => new { CodiceIva = g.Key, Imponibile = g.Sum(m => m.Valore * m.Quantita) });
			// The query is deferred: Count() enumerates it once and the foreach enumerates it
			// again, and the array length equals the group count, so indice stays in range.
			fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new DatiRiepilogoType[riepilogo.Count()];

            int indice = 0;

			foreach (var u in riepilogo)
            {
				string eiguibilitaIVA = string.Empty;
				var codIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(u.CodiceIva);
				fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice] = new DatiRiepilogoType();
				fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].AliquotaIVA =
					Libreria.FunzioniNumeriche.ToDecimal(codIva.Aliquota); //se codiva agganciato a natura zero decimi ricaricati su riepilogo
					// Any Natura other than "N0" forces rate 0 and records the nature; Enum.Parse
					// throws ArgumentException if the string is not a NaturaType name. An empty
					// Natura or "N0" keeps the rate and starts EsigibilitaIVA at "I".
					if (!string.IsNullOrEmpty(codIva.Natura) && codIva.Natura!="N0")
					{
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].AliquotaIVA = 0.00M;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codIva.Natura);
						fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].NaturaSpecified = true;
					}
					else
					{
						eiguibilitaIVA = "I";
					};

                decimal imponibile = Libreria.FunzioniNumeriche.ToDecimal(u.Imponibile);


                // The pension fund contribution is added to the group whose rate equals bridator rate,
                // or, when bridator rate is zero, to the group with the same nature. Only the first
                // fund entry is read.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    // A non-null DatiCassaPrevidenziale must have at least one element. Example:
                    // contribution rate 22 with 40 contribution, and a group at rate 22 with 1000,
                    // gives 1040.
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0.00M
                        && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == codIva.Aliquota)
                        imponibile += fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                    if ((fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0.00M) 
                        && (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == codIva.Natura))
                        imponibile += fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                }
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].ImponibileImporto =
					ImpostaValore(imponibile);
					// Continuing the example: 1040 × 22 / 100 = 228.8, passed to Arrotonda with 2
					// decimals. A null group key, or a rate IsNullOrZero reports, gives Imposta 0.
					if (u.CodiceIva != null && !(Libreria.FunzioniNumeriche.IsNullOrZero(codIva.Aliquota)))
					{
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].Imposta =
                            ImpostaValore(Libreria.FunzioniNumeriche.Arrotonda(imponibile * (decimal)codIva.Aliquota / 100, 2));
					}
					else fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].Imposta =0.00m;
					// Order decides the result: split payment turns the value into "S" unless
					// Natura is "N6", and the regime test runs afterwards, so "D" overrides both
					// "I" and "S".
					if (CliforFE.swSplitPayment == true && codIva.Natura != "N6") eiguibilitaIVA = "S";
					if (DatiAnnualiFE.FERegimeFiscale == "RF16" || DatiAnnualiFE.FERegimeFiscale == "RF17" || DatiAnnualiFE.RegimeIVA == "V")
						eiguibilitaIVA = "D";
					// The value stays empty, and EsigibilitaIVA is not emitted, for a group with a
					// non-"N0" nature when neither split payment nor the regime test applies.
					if (!string.IsNullOrEmpty(eiguibilitaIVA))
					{
						fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].EsigibilitaIVA =
							(EsigibilitaIVAType)Enum.Parse(typeof(EsigibilitaIVAType), eiguibilitaIVA);
						fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].EsigibilitaIVASpecified = true;
					}
					if (!string.IsNullOrEmpty(codIva.RiferimentoNormativo))
						fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[indice].RiferimentoNormativo =
							codIva.RiferimentoNormativo;

                    indice++;
				}
			}

        /// <summary>
        /// These static fields are shared by every instance, so a value written through one
        /// instance is seen by all the others.
        /// </summary>
        public static NameValueCollection parametersToAdd = new NameValueCollection();
        public static bool bWebServiceResult = true;
        public static string sWebServiceReturnString = "";
        public static string risultato = string.Empty;
        public static ErroreEI RispostaErroreEI = new ErroreEI();

        public class MyXmlResolver : XmlUrlResolver
        {
            public Uri CacheUri { get; set; }
            public Dictionary<string, string> UriMap = new Dictionary<string, string>();

            public MyXmlResolver(Uri cacheUri)
            {
                CacheUri = cacheUri;
            }

            public override Uri ResolveUri(Uri baseUri, string relativeUri)
            {
                if (UriMap.ContainsKey(relativeUri))
                {
                    return new Uri(CacheUri, UriMap[relativeUri]);
                }
                else
                {
                    return base.ResolveUri(baseUri, relativeUri);
                }
            }
        }

        public class myPrinters
        {
            /// <summary>
            /// SetLastError lets Marshal.GetLastWin32Error report why a false return happened.
            /// </summary>
            [DllImport("winspool.drv", EntryPoint = "SetDefaultPrinter", CharSet = CharSet.Auto, SetLastError = true)]
            public static extern bool SetDefaultPrinter(string Name);
        }

        public class ExtendedWebClient : WebClient
        {
            public int Timeout { get; set; }

            /// <summary>
            /// Applies Timeout in milliseconds to each request created; the null check guards
            /// against a base class that returns no request.
            /// </summary>
            protected override WebRequest GetWebRequest(Uri address)
            {
                var request = base.GetWebRequest(address);
                if (request != null)
                    request.Timeout = Timeout;
                return request;
            }

            public ExtendedWebClient()
            {
                // 100000 ms is 100 seconds, used until a caller sets Timeout.
                Timeout = 100000;
            }
        }
		}
	}
