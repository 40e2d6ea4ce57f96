/*
 * Drives private methods of the building view model and one static provider method: the
 * contribution rate, the XML declaration file and the CSV of health-fund arrears. The view model
 * is made with GetUninitializedObject, so none of its constructors runs. The file test writes
 * through a real stream and parses the result back with namespace-aware XPath queries.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml;
using Edilizia.DataAccess;
using Edilizia.Model;
using Edilizia.VVModel;
using Libreria.Model;

namespace Paghe.Tests;

public class EdiliziaTests
{
    static EdiliziaVVM Vvm() => (EdiliziaVVM)RuntimeHelpers.GetUninitializedObject(typeof(EdiliziaVVM));

    [Fact]
    public void LaPercentualeDeiContributiSommaTutteLeAliquoteConINulliAZero()
    {
        var contr = new casseedilicontributi { CtrCassaEdileAzienda = 0.02m, CtrCassaEdileDipendente = 0.01m, CtrApeAzienda = 0.005m, CtrAltro4Azienda = 0.001m };
        var m = typeof(EdiliziaVVM).GetMethod("calcolaaliquota", BindingFlags.NonPublic | BindingFlags.Instance);
        // 0.02 + 0.01 + 0.005 + 0.001 = 0.036, and the rates left null add nothing.
        Assert.Equal(0.036m, (decimal)m.Invoke(Vvm(), new object[] { contr }));
    }

    [Fact]
    public void IlFileDellaDenunciaHaCantieriLavoratoriERiepilogoNeiLoroNamespace()
    {
        var flusso = new CNCE_FlussoInput
        {
            CNCE_Denuncia = new List<CNCE_Denuncia> { new CNCE_Denuncia
            {
                CodiceImpresa = "123",
                CNCE_Cantiere = new List<CNCE_Cantiere> { new CNCE_Cantiere { CA_NumeroProgr = "001" } },
                CNCE_Lavoratore = new List<CNCE_Lavoratore> { new CNCE_Lavoratore { LV_Cognome = "ROSSI", CNCE_LavoroCantiere = new List<CNCE_LavoroCantiere> { new CNCE_LavoroCantiere { LC_NumCantiere = "001" } }, CNCE_Malattia = new List<CNCE_Malattia>() } },
                CNCE_Riepilogo = new CNCE_Riepilogo { RI_PercContributi = "0.03600" }
            } }
        };
        // The writer is disposed when the using statement ends, so the file is complete before it
        // is loaded. The temporary file is deleted once parsed.
        string file = Path.GetTempFileName();
        using (var w = new StreamWriter(file))
            typeof(EdiliziaVVM).GetMethod("creafilexml", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(Vvm(), new object[] { w, flusso });
        var doc = new XmlDocument();
        doc.Load(file);
        File.Delete(file);
        var ns = new XmlNamespaceManager(doc.NameTable);
        ns.AddNamespace("d", "http://mut.cnce.it/schemas/denunce/denuncia");
        ns.AddNamespace("c", "http://mut.cnce.it/schemas/denunce/cantiere");
        ns.AddNamespace("l", "http://mut.cnce.it/schemas/denunce/lavoratore");
        ns.AddNamespace("lc", "http://mut.cnce.it/schemas/denunce/lavorocantiere");
        ns.AddNamespace("r", "http://mut.cnce.it/schemas/denunce/riepilogo");
        // The root keeps its name and holds TotDenunceFornite, here 1 for the one declaration.
        // Each block below it is read under its own namespace, and the work-site rows nested
        // inside a worker use a namespace of their own.
        Assert.Equal("CNCE_FlussoInput", doc.DocumentElement.LocalName);
        Assert.Equal("1", doc.DocumentElement["TotDenunceFornite"]?.InnerText);
        Assert.Equal("123", doc.SelectSingleNode("//d:CNCE_Denuncia/d:CodiceImpresa", ns).InnerText);
        Assert.Equal("001", doc.SelectSingleNode("//c:CNCE_Cantiere/c:CA_NumeroProgr", ns).InnerText);
        Assert.Equal("ROSSI", doc.SelectSingleNode("//l:CNCE_Lavoratore/l:LV_Cognome", ns).InnerText);
        Assert.Equal("001", doc.SelectSingleNode("//l:CNCE_Lavoratore/lc:CNCE_LavoroCantiere/lc:LC_NumCantiere", ns).InnerText);
        // The percentage string comes out exactly as given, with its five decimals.
        Assert.Equal("0.03600", doc.SelectSingleNode("//r:CNCE_Riepilogo/r:RI_PercContributi", ns).InnerText);
    }

    [Fact]
    public void GliArretratiDelFondoSanitarioHannoUnaRigaAlMeseEIlTotaleDelDipendente()
    {
        string csv = EdiliziaProvider.ArretratiCsv(new[]
        {
            ("ROSSI MARIO", "RSSMRA", 2019, 1, (decimal?)100m, (decimal?)10m),
            ("ROSSI MARIO", "RSSMRA", 2018, 12, (decimal?)200m, (decimal?)null),
        });
        // Lines are split on CRLF. Of the four lines, 1 and 2 are the month rows and 3 is the
        // total.
        var righe = csv.Split("\r\n", StringSplitOptions.RemoveEmptyEntries);
        Assert.Equal(4, righe.Length);
        // The December 2018 row comes before January 2019 though it was passed second, and its
        // null employee amount is written as 0.
        Assert.Equal("ROSSI MARIO;RSSMRA;12/2018;200;0", righe[1]);
        // Totals: 100 + 200 = 300 and 10 + 0 = 10.
        Assert.Equal("ROSSI MARIO;RSSMRA;Totale;300;10", righe[3]);
    }
}
