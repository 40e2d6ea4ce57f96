using Libreria.Model;
using Microsoft.EntityFrameworkCore;
namespace Libreria.DataContext;

/// <summary> DataContext di Entity Framework </summary>
public partial class LibreriaDBContext : DbContext   //classe che entity framework utilizza per la comunicazione del database vera e propria
{
    /// <summary>
    /// Entity Framework Core finds the entity types through these DbSet properties. Unless other
    /// configuration says otherwise, the property name is used as the default table name, so
    /// renaming a property can change which table it maps to. Each set is created by the DbContext
    /// base class when the context is constructed.
    /// </summary>
    public DbSet<storicoprenotazionitipologie> storicoprenotazionitipologie { get; set; }
    /// <summary> Classe STORICOPRENOTAZIONIUTENTI </summary>
    public DbSet<storicoprenotazioniutenti> storicoprenotazioniutenti { get; set; }
    /// <summary> Classe STRUTTUREESENZIONITASSA </summary>
    public DbSet<struttureesenzionitassa> struttureesenzionitassa { get; set; }
    /// <summary> Classe STRUTTUREPERIODITASSA </summary>
    public DbSet<struttureperioditassa> struttureperioditassa { get; set; }
    /// <summary> Classe STRUTTURERICETTIVE </summary>
    public DbSet<strutturericettive> strutturericettive { get; set; }
    /// <summary> Classe STRUTTURERICETTIVECHIUSURE </summary>
    public DbSet<strutturericettivechiusure> strutturericettivechiusure { get; set; }
    /// <summary> Classe STRUTTURERICETTIVEINTERFACCIAMENTI </summary>
    public DbSet<strutturericettiveinterfacciamenti> strutturericettiveinterfacciamenti { get; set; }
    /// <summary> Classe STUDIO </summary>
    public DbSet<studio> studio { get; set; }
    /// <summary> Classe STUDIOEDILIZIA </summary>
    public DbSet<studioedilizia> studioedilizia { get; set; }
    /// <summary> Classe STUDIOPROFESSIONISTI </summary>
    public DbSet<studioprofessionisti> studioprofessionisti { get; set; }
    /// <summary> Classe TABELLAFE </summary>
    public DbSet<tabellafe> tabellafe { get; set; }
    /// <summary> Classe TABELLAFERICEVUTE </summary>
    public DbSet<tabellafericevute> tabellafericevute { get; set; }
    /// <summary> Classe TABELLAPARAMETRI </summary>
    public DbSet<tabellaparametri> tabellaparametri { get; set; }
    /// <summary> Classe TAGLIECOLORIRAGGRUPPAMENTI </summary>
    public DbSet<tagliecoloriraggruppamenti> tagliecoloriraggruppamenti { get; set; }
    /// <summary> Classe TAGLIECOLORITB </summary>
    public DbSet<tagliecoloritb> tagliecoloritb { get; set; }
    /// <summary> Classe TECNICI </summary>
    public DbSet<tecnici> tecnici { get; set; }
    /// <summary> Classe TECNICICATEGORIE </summary>
    public DbSet<tecnicicategorie> tecnicicategorie { get; set; }
    /// <summary> Classe TECNICIRISORSE </summary>
    public DbSet<tecnicirisorse> tecnicirisorse { get; set; }
    /// <summary> Classe TELEFONO </summary>
    public DbSet<telefono> telefono { get; set; }
    /// <summary> Classe TESTALISTINOPARCELLA </summary>
    public DbSet<testalistinoparcella> testalistinoparcella { get; set; }
    /// <summary> Classe TESTATASX </summary>
    public DbSet<testatasx> testatasx { get; set; }
    /// <summary> Classe TIPIINCASSI </summary>
    public DbSet<tipiincassi> tipiincassi { get; set; }
    /// <summary> Classe TIPIMAGGIORAZIONE </summary>
    public DbSet<tipimaggiorazione> tipimaggiorazione { get; set; }
    /// <summary> Classe TIPIPAGAMENTI </summary>
    public DbSet<tipipagamenti> tipipagamenti { get; set; }
    /// <summary> Classe TIPIPUNTIADDEBITO </summary>
    public DbSet<tipipuntiaddebito> tipipuntiaddebito { get; set; }
    /// <summary> Classe TIPOLOGIAPASTI </summary>
    public DbSet<tipologiapasti> tipologiapasti { get; set; }
    /// <summary> Classe TIPOLOGIERISORSE </summary>
    public DbSet<tipologierisorse> tipologierisorse { get; set; }
    /// <summary> Classe TIPOLOGIERISORSECARATTERISTICHE </summary>
    public DbSet<tipologierisorsecaratteristiche> tipologierisorsecaratteristiche { get; set; }
    /// <summary> Classe TRADUZIONI </summary>
    public DbSet<traduzioni> traduzioni { get; set; }
    /// <summary> Classe TRATTATIVE </summary>
    public DbSet<trattative> trattative { get; set; }
    /// <summary> Classe TRAVASICENTROPAGHE </summary>
    public DbSet<travasicentropaghe> travasicentropaghe { get; set; }
    /// <summary> Classe TRIBUTI </summary>
    public DbSet<tributi> tributi { get; set; }
    /// <summary> Classe TRIBUTICOMMITTENTI </summary>
    public DbSet<tributicommittenti> tributicommittenti { get; set; }
    /// <summary> Classe TRIBUTIUTILIZZO </summary>
    public DbSet<tributiutilizzo> tributiutilizzo { get; set; }
    /// <summary> Classe UNIEMENSAUTORIZCIG </summary>
    public DbSet<uniemensautorizcig> uniemensautorizcig { get; set; }
    /// <summary> Classe UNIEMENSAZIENDA </summary>
    public DbSet<uniemensazienda> uniemensazienda { get; set; }
    /// <summary> Classe UNIEMENSCIG </summary>
    public DbSet<uniemenscig> uniemenscig { get; set; }
    /// <summary> Classe UNIEMENSCIGAZIENDA </summary>
    public DbSet<uniemenscigazienda> uniemenscigazienda { get; set; }
    /// <summary> Classe UNIEMENSCOLLABORATORI </summary>
    public DbSet<uniemenscollaboratori> uniemenscollaboratori { get; set; }
    /// <summary> Classe UNIEMENSDIFFERENZEACCREDITO </summary>
    public DbSet<uniemensdifferenzeaccredito> uniemensdifferenzeaccredito { get; set; }
    /// <summary> Classe UNIEMENSDIPENDENTI </summary>
    public DbSet<uniemensdipendenti> uniemensdipendenti { get; set; }
    /// <summary> Classe UNIEMENSENPALS </summary>
    public DbSet<uniemensenpals> uniemensenpals { get; set; }
    /// <summary> Classe UNIEMENSENPALSDETTAGLIO </summary>
    public DbSet<uniemensenpalsdettaglio> uniemensenpalsdettaglio { get; set; }
    /// <summary> Classe UNIEMENSEVENTICIG </summary>
    public DbSet<uniemenseventicig> uniemenseventicig { get; set; }
    /// <summary> Classe UNIEMENSGIORNO </summary>
    public DbSet<uniemensgiorno> uniemensgiorno { get; set; }
    /// <summary> Classe UNIEMENSGIORNODETTAGLIO </summary>
    public DbSet<uniemensgiornodettaglio> uniemensgiornodettaglio { get; set; }
    /// <summary> Classe UNIEMENSINFOAGG </summary>
    public DbSet<uniemensinfoagg> uniemensinfoagg { get; set; }
    /// <summary> Classe UNIEMENSMESEPREC </summary>
    public DbSet<uniemensmeseprec> uniemensmeseprec { get; set; }
    /// <summary> Classe UNIEMENSPADIPENDENTI </summary>
    public DbSet<uniemenspadipendenti> uniemenspadipendenti { get; set; }
    /// <summary> Classe UNIEMENSPADIPENDENTIRETRIBUZIONE </summary>
    public DbSet<uniemenspadipendentiretribuzione> uniemenspadipendentiretribuzione { get; set; }
    /// <summary> Classe UNIEMENSPADIPENDENTIRETRIBUZIONEEVENTI </summary>
    public DbSet<uniemenspadipendentiretribuzioneeventi> uniemenspadipendentiretribuzioneeventi { get; set; }
    /// <summary> Classe UNIEMENSPAPOSIZIONE</summary>
    public DbSet<uniemenspaposizione> uniemenspaposizione { get; set; }
    /// <summary> Classe UNIEMENSSETTIMANE </summary>
    public DbSet<uniemenssettimane> uniemenssettimane { get; set; }
    /// <summary> Classe UNIEMENSSINDACATI </summary>
    public DbSet<uniemenssindacati> uniemenssindacati { get; set; }
    /// <summary> Classe UNIEMENSTAG </summary>
    public DbSet<uniemenstag> uniemenstag { get; set; }
    /// <summary> Classe UNIEMENSVARIAZIONI </summary>
    public DbSet<uniemensvariazioni> uniemensvariazioni { get; set; }
    /// <summary> Classe UNITAMISURE </summary>
    public DbSet<unitamisure> unitamisure { get; set; }
    /// <summary> Classe UTENTIAPP </summary>
    public DbSet<utentiapp> utentiapp { get; set; }
    /// <summary> Classe UTFINTERCHARGE </summary>
    public DbSet<utfintercharge> utfintercharge { get; set; }
    /// <summary> Classe UTFPRODUZIONE </summary>
    public DbSet<utfproduzione> utfproduzione { get; set; }
    /// <summary> Classe VALORIPAGA </summary>
    public DbSet<valoripaga> valoripaga { get; set; }
    /// <summary> Classe VENDITABANCOCHIUSURE </summary>
    public DbSet<venditabancochiusure> venditabancochiusure { get; set; }
    /// <summary> Classe VENDITABANCOMOVIMENTI </summary>
    public DbSet<venditabancomovimenti> venditabancomovimenti { get; set; }
    /// <summary> Classe VETTORI </summary>
    public DbSet<vettori> vettori { get; set; }
    /// <summary> Classe VOCIPAGA </summary>
    public DbSet<vocipaga> vocipaga { get; set; }
    /// <summary> Classe VOCIPAGACALCOLI </summary>
    public DbSet<vocipagacalcoli> vocipagacalcoli { get; set; }
    /// <summary> Classe VOCIPAGASELEZIONI </summary>
    public DbSet<vocipagaselezioni> vocipagaselezioni { get; set; }
    /// <summary> Classe VOCIPAGASELEZIONIVOCI </summary>
    public DbSet<vocipagaselezionivoci> vocipagaselezionivoci { get; set; }
    /// <summary> Classe ZONE </summary>
    public DbSet<zone> zone { get; set; }

    /// <summary> Completo percorso e nome database elaborato</summary>
    public string Databaseelaborato { get; }

    /// <summary>
    /// Entity Framework Core calls this when an instance is first configured, before bridator first
    /// query or save. The connection is therefore fixed per context instance: changing the target
    /// database means creating a new context rather than reusing one. If options already configure
    /// a provider elsewhere, this call adds bridator own UseSqlServer on top, so both places must agree
    /// on the provider.
    /// </summary>
    protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
    {
        // A null and an empty Databaseelaborato are treated alike and both select the default
        // connection string from InfoGlobali.StringaConnessioneDB(). Only a non-empty value is
        // passed to the overload that builds a connection for that specific database. A string
        // made only of spaces is not empty, so it goes to the overload rather than to the default.
        if (string.IsNullOrEmpty(Databaseelaborato))
            optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneDB());
        else optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneDB(Databaseelaborato));
    }
}
