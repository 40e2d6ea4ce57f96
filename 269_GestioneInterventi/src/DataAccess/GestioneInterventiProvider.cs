/*
 * Reads and writes the assistance data through a new LibreriaDBContext on every call, and turns
 * entity rows into the small models the screens bind to. InfoGlobali supplies shared state:
 * TecnicoUtente, the logged-in technician, used for the operator code and for new appointments,
 * and TipoRicercaAnagrafica, which chooses the customer description. The customer-based methods
 * key on the licence number (LicenzaUso) of clientiinterno. LeggiSaldo skips the entity model and
 * runs a raw SQL batch to compute outstanding customer balances.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using GestioneInterventi.Model;
using System.Data.SqlClient;
using System.Data;
using Microsoft.EntityFrameworkCore;

namespace GestioneInterventi.DataAccess;

public class GestioneInterventiProvider
{
    /// <summary>
    /// Returns the Sigla of the technician whose Id equals InfoGlobali.TecnicoUtente, or an empty
    /// string when no technician is set. First throws InvalidOperationException if that id has no
    /// row.
    /// </summary>
    internal string CaricaSiglaOperatore()
    {
        string siglaoperatore = string.Empty;
        if (InfoGlobali.TecnicoUtente != null)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                siglaoperatore = dbcontext.tecnici.First(x => x.Id == InfoGlobali.TecnicoUtente).Sigla;
            }
        }
        return siglaoperatore;
    }
    /// <summary>
    /// Adds a new memorandum row and never edits an existing one: a single-day entry, with Data and
    /// DataFine both set to appuntamentodata, and optional start and end times. appuntamentodata
    /// and InfoGlobali.TecnicoUtente must both have values, or the .Value read and the int cast
    /// throw.
    /// </summary>
    internal void AggiornaAppuntamento(int licenzauso, DateTime? appuntamentodata,TimeSpan? appuntamentoorainizio,TimeSpan? appuntamentoorafine ,string appuntamentooggetto,string appuntamentolocalita)
    {
        using (var dbcontext = new LibreriaDBContext())
        {
            memorandum memorandum = new();
            // The entity is added before its fields are filled; the context tracks this same
            // instance, so the later assignments are saved too.
            dbcontext.memorandum.Add(memorandum);
            memorandum.IdTecnico = (int)InfoGlobali.TecnicoUtente;
            memorandum.Oggetto = appuntamentooggetto;
            memorandum.Luogo = appuntamentolocalita;
            memorandum.Data = appuntamentodata.Value;
            memorandum.DataFine = appuntamentodata.Value;
            memorandum.Ora = appuntamentoorainizio;
            memorandum.OraFine = appuntamentoorafine;
            // The customer is found by licence number. If none matches, the memo is saved without
            // IdAnagrafica and with the location as passed.
            clientiinterno clientiinterno = dbcontext.clientiinterno.FirstOrDefault(z => z.LicenzaUso == licenzauso);
            if (clientiinterno != null)
            {
                memorandum.IdAnagrafica = clientiinterno.IdAnagrafica;
                // Only when no location was given does it use the description of the customer's
                // legal municipality, matched by cadastral code in
                // RicercaComuneProvider.ListaComuni. If nothing matches, Luogo keeps the value
                // passed in.
                if (String.IsNullOrEmpty(appuntamentolocalita))
                {
                    string codicecomune = GestioneAnagraficaProvider.GetAnagrafica(clientiinterno.IdAnagrafica).ComuneLegale;
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                    if (comune != null)  memorandum.Luogo = comune.Descrizione;
                }
            }
            memorandum.Tipo = "A";
            memorandum.TipoDestinatari = "P";
            memorandum.DataOraRegistrazione = DateTime.Now;
            GestioneDB.Salvadati(dbcontext);
        }
    }
    /// <summary>
    /// Builds one AnagraficaInterna for each clientiinterno with a non-null, non-zero licence.
    /// Include loads the linked anagrafica, so its name, phone and internal description can be
    /// read.
    /// </summary>
    internal ObservableCollection<AnagraficaInterna> CaricaAnagrafiche()
    {
        ObservableCollection<AnagraficaInterna> listaanagrafiche = new ObservableCollection<AnagraficaInterna>();
        using (var dbcontext = new LibreriaDBContext())
        {
            IQueryable<clientiinterno> clienti = dbcontext.clientiinterno.Include("anagrafica")
                                           .Where(x => (x.LicenzaUso != null) && (x.LicenzaUso != 0));
            // The query is deferred and runs during enumeration, so this loop has to stay inside
            // the using block. The filter above makes LicenzaUso.Value safe to read.
            foreach (clientiinterno clientiinterno in clienti)
            {
                AnagraficaInterna anagraficainterna = new AnagraficaInterna();
                anagraficainterna.LicenzaUso = clientiinterno.LicenzaUso.Value;
                anagraficainterna.Descrizione = clientiinterno.anagrafica.RagionprineVane;
                anagraficainterna.swAssistenzaEstesa = clientiinterno.swAssistenzaEstesa;
                anagraficainterna.swCloud = clientiinterno.swCloud;
                anagraficainterna.swAssistenzaBloccata = clientiinterno.swAssistenzaBloccata;
                anagraficainterna.NumeroTelefono = clientiinterno.anagrafica.NumeroTelefono1;
                //appoggio
                anagraficainterna.IdAnagrafica = clientiinterno.IdAnagrafica;
                // In search mode "I", a non-empty DescrizioneInterna replaces the business name.
                // In any other mode, or when it is empty, RagionprineVane stays.
                if (InfoGlobali.TipoRicercaAnagrafica == "I" && (!String.IsNullOrEmpty(clientiinterno.anagrafica.DescrizioneInterna)))
                    anagraficainterna.Descrizione = clientiinterno.anagrafica.DescrizioneInterna;
                anagraficainterna.IdClifor = clientiinterno.IdClifor;
                anagraficainterna.swBloccoAmministrazione = clientiinterno.swBloccoAmministrazione;
                listaanagrafiche.Add(anagraficainterna);
            }
        }
        return listaanagrafiche;
    }
    /// <summary>
    /// Lists the products of the customer with the given licence: the article code and description
    /// (loaded via Include), the expiry and the endpoint. If nothing matches, the collection is
    /// empty.
    /// </summary>
    internal ObservableCollection<Prodottiinterno> GetProdottiInterno(int licenzauso)
    {
        ObservableCollection<Prodottiinterno> listaprodottiinterno = new();
        Prodottiinterno prodottointerno;
        using (var dbcontext = new LibreriaDBContext())
        {
            foreach (var elemento in dbcontext.prodottiinterno.Include("articoli").Include("clientiinterno").Where(f => f.clientiinterno.LicenzaUso == licenzauso))
            {
                prodottointerno = new();
                prodottointerno.CodiceArticolo = elemento.articoli.Codice;
                prodottointerno.DescrizioneArticolo = elemento.articoli.Descrizione;
                prodottointerno.DataScadenza = elemento.DataScadenza;
                prodottointerno.Endpoint = elemento.Endpoint;
                listaprodottiinterno.Add(prodottointerno);
            }
        }
        return listaprodottiinterno;
    }
    /// <summary>
    /// Computes each customer's open balance on instalments due before today and returns only
    /// customers whose balance is not zero.
    /// </summary>
    public ObservableCollection<Sospesi> LeggiSaldo()
    {
        ObservableCollection<Sospesi> listasospesi = new ObservableCollection<Sospesi>();
        SqlParameter[] cmdParms = new SqlParameter[16];
        string strSQL = string.Empty;
        // @data is today's date, so instalments due today or later are left out.
        cmdParms[1] = new SqlParameter { ParameterName = "data", Value = DateTime.Today };
        strSQL += "select partite.IdClifor, partitescadenze.IdPartite, partitescadenze.id, partitescadenze.Importo, partite.IdMovimentimagazzino, ";
        // Per instalment, decremento sums importo plus abbuono over receipts of type D or N, with
        // nulls counted as 0. incremento does the same for type I.
        strSQL += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'D' or tipo = 'N')) as decremento, ";
        strSQL += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'I')) as incremento ";
        strSQL += "into #appscadenze ";
        strSQL += "from partitescadenze ";
        strSQL += "inner join partite on partite.id = partitescadenze.IdPartite ";
        strSQL += "where partite.Tipo='C' and partitescadenze.Data < @data; ";
        strSQL += "select idclifor, sum((isnull(importo,0) - isnull(decremento,0) + isnull(incremento,0))) as saldo into #saldo from #appscadenze group by idclifor;  ";
        strSQL += "select * from #saldo where saldo != 0;  ";
        using (var dbcontext = new LibreriaDBContext())
        {
            using (var command = dbcontext.Database.GetDbConnection().CreateCommand())
            {
                SqlCommandConvert slqcommand = new();
                // SqlCommandConvert builds the text from the batch and its parameters. The
                // temporary tables exist only on this connection, so all three statements run as
                // this one command.
                command.CommandText = slqcommand.CreateExecutableSqlStatement(strSQL, CommandType.Text, cmdParms);
                // The command is created on the raw connection, so the connection must be opened
                // explicitly before ExecuteReader.
                dbcontext.Database.OpenConnection();
                // The timeout is long because the query scans every customer instalment and bridator
                // receipts.
                command.CommandTimeout = 600;
                using (var result = command.ExecuteReader())
                {
                    while (result.Read())
                    {
                        Sospesi sospesi = new Sospesi();
                        // A null column leaves the default 0.
                        if (result["idclifor"] != DBNull.Value) sospesi.IdClifor = (int)result["idclifor"];
                        if (result["saldo"] != DBNull.Value) sospesi.Saldo = (decimal)result["saldo"];
                        listasospesi.Add(sospesi);
                    }
                }
            }
        } 
        return listasospesi;
    }
}
