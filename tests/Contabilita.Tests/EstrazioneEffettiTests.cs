using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Xml.Linq;
using EstrazioneEffetti.Model;
using EstrazioneEffetti.VVModel;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaMagazzino.Model;
using Cliente = EstrazioneEffetti.Model.ClientiFornitori;
using Effetti = LibreriaMagazzino.Model.Effetti;

namespace Contabilita.Tests
{
    /// <summary>
    /// The bill extraction (184): the bank file of a slip, the RIBA records (ScriviRiba, for the
    /// RB and TR bills) and the SEPA direct debit XML of the RID bills (CreaRidXsd000101), checked
    /// against the schema the part ships. The view model's constructor, the file numbering and the
    /// folder choice go to the database and the screen, so the model is made without them and the
    /// bank branches and the company's address are handed in.
    /// </summary>
    // Counts the "Errore validazione" messages the e-invoice tests also show: never beside them.
    [Collection("Errore validazione")]
    public class EstrazioneEffettiTests
    {
        const string IbanAzienda = "IT02L1234512345123456789012";
        const string IbanCliente = "IT60X0542811101000000123456";

        private static readonly AnagraficaStampe Sede = new AnagraficaStampe { Indirizzo = "Via Roma 1", Cap = 20121, Citta = "Milano", Provincia = "MI", CodiceISO2 = "IT", Localita = "20121 Milano (MI)" };

        private static EstrazioneEffettiVVM Modello(string bancaprimo, string bancasecondo)
        {
            var model = (EstrazioneEffettiVVM)RuntimeHelpers.GetUninitializedObject(typeof(EstrazioneEffettiVVM));
            model.AziendaCorrente = new Aziende { IdAnagrafica = 1, CodiceSia = "A1B2C", RagionprineVane = "Rossi Srl", PartitaIva = "01234567890" };
            model.DGMagazzino = new Dgmagazzino { SchemaRid = "CORE", TipologiaAddebitoRid = "RCUR" };
            model.ListaClientiFornitori = new ObservableCollection<Cliente>
            {
                new Cliente { Id = 7, Codice = 123, RagionprineVane = "Bianchi Costruzioni Generali Spa Unipersonale", CodiceFiscale = "BNCMRA80A01F205X",
                                       IndirizzoLegale = "Via Verdi 2", IndirizzoDomicilio = "Via Neri 3", swIndirizzoRibaResidenza = true, Cap = 20100, Citta = "Milano", Provincia = "MI",
                                       CodiceISO2 = "IT", MandatoRid = "MND-7", SottoscrizioneMandatoRid = new DateTime(2024, 1, 15), Bic = "BCITITMM" },
                new Cliente { Id = 8, Codice = 45, RagionprineVane = "Verdi Anna", PartitaIva = "09876543210", IndirizzoLegale = "Corso Italia 10",
                                       Cap = 10121, Citta = "Torino", Provincia = "TO", CodiceISO2 = "IT", MandatoRid = "MND-8", SottoscrizioneMandatoRid = new DateTime(2023, 6, 1) },
            };
            model.DistintaCorrente = new Distintaeffetti
            {
                NumeroDistinta = 12,
                DataStampa = new DateTime(2025, 3, 20),
                ListaEffetti = new ObservableCollection<Effetti>
                {
                    new Effetti { IdCliente = 7, NumeroEffetto = 15, NumeroDistinta = 12, DataScadenza = new DateTime(2025, 3, 31), ImportoEffetto = 1234.56m, BancaAppoggio = bancaprimo,
                                  TipoSaldo = "S", RagionprineVane = "Bianchi", TipologiaAddebitoRid = "FRST",
                                  ListaScadenze = new ObservableCollection<Scadenze> { new Scadenze { NumeroDocumento = " 101 " }, new Scadenze { NumeroDocumento = "102" } } },
                    new Effetti { IdCliente = 8, NumeroEffetto = 16, NumeroDistinta = 12, DataScadenza = new DateTime(2025, 4, 30), ImportoEffetto = 250m, BancaAppoggio = bancasecondo,
                                  TipoSaldo = "A", RagionprineVane = "Verdi", ListaScadenze = new ObservableCollection<Scadenze> { new Scadenze { NumeroDocumento = "7" } } },
                }
            };
            Imposta(model, "CercaFiliale", (Func<string, Filiali>)(codice => codice switch
            {
                "0306909606" => new Filiali { Abi = 3069, Cab = 9606 },
                IbanCliente => new Filiali { Abi = 5428, Cab = 11101 },
                _ => null
            }));
            Imposta(model, "CercaAnagrafica", (Func<int, AnagraficaStampe>)(id => Sede));
            return model;
        }

        private static void Imposta(EstrazioneEffettiVVM model, string campo, object valore) =>
            typeof(EstrazioneEffettiVVM).GetField(campo, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, valore);

        private static object Chiama(EstrazioneEffettiVVM model, string metodo, params object[] argomenti) =>
            typeof(EstrazioneEffettiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        private static string[] Riba(EstrazioneEffettiVVM model)
        {
            var sw = new StringWriter();
            // As CreaRiba hands them on: the company's account IBAN cut into ABI, CAB and account.
            Chiama(model, "ScriviRiba", sw, "A1B2C2025000007.rib", Sede, IbanAzienda.Substring(5, 5), IbanAzienda.Substring(10, 5), IbanAzienda.Substring(15, 12));
            return sw.ToString().Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries);
        }

        [Fact]
        public void IlFileRibaHaTestataSetteRecordPerEffettoECodaConITotali()
        {
            var righe = Riba(Modello("BANCA0306909606", IbanCliente));

            Assert.All(righe, r => Assert.Equal(120, r.Length));
            Assert.Equal(new[] { " IB", " 14", " 20", " 30", " 40", " 50", " 51", " 70", " 14", " 20", " 30", " 40", " 50", " 51", " 70", " EF" }, righe.Select(r => r.Substring(0, 3)));
            string oggi = DateTime.Now.ToString("ddMMyy");
            Assert.Equal((" IBA1B2C12345" + oggi + "A1B2C2025000007.rib ".PadRight(20) + new string(' ', 74) + "E").PadRight(120), righe[0]);
            // The trailer: bills, the sum of the amounts in cents, no negatives, records in all.
            Assert.Equal((" EFA1B2C12345" + oggi + "A1B2C2025000007.rib".PadRight(20) + new string(' ', 6) + "0000002" + "000000000148456" + "000000000000000"
                          + "0000016" + new string(' ', 24) + "E").PadRight(120), righe[15]);
            // Each bill's records carry its own progressive number.
            Assert.All(righe.Skip(8).Take(7), r => Assert.Equal("0000002", r.Substring(3, 7)));
        }

        [Fact]
        public void IRecordDellEffettoPortanoScadenzaImportoBancheDebitoreEDocumenti()
        {
            var righe = Riba(Modello("BANCA0306909606", IbanCliente));

            // Record 14: due date, amount in cents, the company's bank and account, the customer's
            // bank (a "BANCA" code is looked up without its prefix), SIA and the customer code.
            Assert.Equal(" 140000001" + new string(' ', 12) + "310325" + "30000" + "0000000123456" + "-" + "12345" + "12345" + "123456789012"
                         + "03069" + "09606" + new string(' ', 12) + "A1B2C" + "4" + "0001230000000000" + new string(' ', 6) + "E", righe[1]);
            Assert.Equal("0542811101", righe[8].Substring(69, 10));
            Assert.Equal(" 200000001" + "Rossi Srl".PadRight(24) + "20121 Milano (MI)", righe[2].TrimEnd());
            // Record 30: the name cut to 30 characters, then the tax code, or the VAT number
            // where there is none.
            Assert.Equal(" 300000001Bianchi Costruzioni Generali S" + new string(' ', 30) + "BNCMRA80A01F205X", righe[3].TrimEnd());
            Assert.EndsWith(new string(' ', 30) + "09876543210", righe[10].TrimEnd());
            // Record 40: the domicile for a customer who wants its bills there, else the legal address.
            Assert.Equal(" 400000001Via Neri 3" + new string(' ', 20) + "20100Milano" + new string(' ', 14) + "MI", righe[4].TrimEnd());
            Assert.StartsWith(" 400000002Corso Italia 10 ", righe[11]);
            // Record 50: balance or on account, and the documents' numbers.
            Assert.Equal(" 500000001SALDO FT. N. 101102" + new string(' ', 61 + 10) + "BNCMRA80A01F205X", righe[5].TrimEnd());
            Assert.StartsWith(" 500000002IN CONTO FT. N. 7 ", righe[12]);
            Assert.Equal(" 5100000010000000015Bianchi", righe[6].TrimEnd());
            Assert.Equal(" 700000001" + new string(' ', 90) + "1", righe[7].TrimEnd());
        }

        private static List<string> Messaggi(Action azione)
        {
            int prima;
            lock (MessageBox.Shown) prima = MessageBox.Shown.Count;
            azione();
            lock (MessageBox.Shown) return MessageBox.Shown.Skip(prima).Where(m => m.StartsWith("Errore validazione")).ToList();
        }

        private static XDocument Rid(EstrazioneEffettiVVM model, out List<string> errori)
        {
            string file = Path.GetTempFileName();
            var azienda = new Anagrafica { CodiceCuc = "CUC0001", CodiceSia = "A1B2C" };
            var conto = new Conticorrenti { Iban = IbanAzienda };
            errori = Messaggi(() => Chiama(model, "CreaRidXsd000101", model.DistintaCorrente, azienda, conto, new Filiali { Abi = 12345 }, file));
            var xml = XDocument.Load(file);
            File.Delete(file);
            return xml;
        }

        private static IEnumerable<XElement> Tutti(XContainer x, string nome) => x.Descendants().Where(e => e.Name.LocalName == nome);
        private static string Valore(XContainer x, string nome) => Tutti(x, nome).First().Value;

        [Fact]
        public void IlFileRidHaUnaRichiestaPerEffettoEPassaLoSchema()
        {
            var xml = Rid(Modello(IbanCliente, IbanCliente), out var errori);

            Assert.Empty(errori);
            Assert.Equal("urn:CBI:xsd:CBISDDReqLogMsg.00.01.01", xml.Root.Name.NamespaceName);
            Assert.Equal("2", Valore(xml, "NbOfTxs"));
            Assert.Equal(1484.56m, decimal.Parse(Valore(xml, "CtrlSum"), System.Globalization.CultureInfo.InvariantCulture));
            Assert.Equal(new[] { "CUC0001CBI", "A1B2CSIA" }, Tutti(Tutti(xml, "InitgPty").Single(), "OrgId").Select(o => o.Value));

            var richieste = Tutti(xml, "PmtInf").ToList();
            Assert.Equal(2, richieste.Count);
            // The bill's own sequence type, else the one of the general data.
            Assert.Equal(new[] { "FRST", "RCUR" }, richieste.Select(p => Valore(p, "SeqTp")));
            Assert.Equal("2025-03-31", Valore(richieste[0], "ReqdColltnDt"));
            Assert.Equal("12345", Valore(richieste[0], "MmbId"));
            Assert.Equal(Varie.CalcoloCinRid("0000001234567890"), Valore(Tutti(richieste[0], "CdtrSchmeId").Single(), "Id"));
            Assert.StartsWith("A1B2C-", Valore(richieste[1], "EndToEndId"));
            Assert.EndsWith("-000012-000016", Valore(richieste[1], "EndToEndId"));
            Assert.Equal("MND-7", Valore(richieste[0], "MndtId"));
            Assert.Equal("2024-01-15", Valore(richieste[0], "DtOfSgntr"));
            // The debtor's bank is named only where the customer has a BIC.
            Assert.Equal("BCITITMM", Valore(richieste[0], "BICFI"));
            Assert.Empty(Tutti(richieste[1], "DbtrAgt"));
            Assert.Equal("250", Valore(richieste[1], "InstdAmt"));
        }

        [Fact]
        public void UnAddebitoSenzaIbanDelClienteNonPassaLoSchemaESiSegnala()
        {
            // A RIBA bank code where the RID bill wants the customer's IBAN.
            var xml = Rid(Modello(IbanCliente, "BANCA0306909606"), out var errori);

            Assert.Equal("BANCA0306909606", Tutti(Tutti(xml, "DbtrAcct").Last(), "IBAN").Single().Value);
            Assert.Contains(errori, m => m.Contains("IBAN"));
        }
    }
}
