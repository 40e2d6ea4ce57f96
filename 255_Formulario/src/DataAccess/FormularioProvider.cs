/*
 * Reads and writes the data behind a form-and-report feature: studios, companies and activities
 * from the main database, bookmark and filter definitions from the files database, and saved
 * formulas from the system database. The constructor caches the bookmark list and four lookup
 * tables once. CaricaDati builds a runtime type whose properties are the chosen bookmark codes,
 * runs a caller-supplied SQL text, and fills one instance per row, rewriting certain columns into
 * readable text through those caches and the municipality list. The save and delete methods write
 * a formula row and then, when a connection check passes, mirror the change to the activation web
 * service.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection.Emit;
using System.Reflection;
using System.Collections.ObjectModel;
using Formulario.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ucRicercaComuneUniemens;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Data.Common;
using System.IO;
using System.Xml.Serialization;
using Microsoft.Data.SqlClient;
using System.Xml;
using System.Text;

namespace Formulario.DataAccess
{
    /// <summary>
    /// The caches below are assigned only in the constructor, so they keep the values loaded when
    /// the provider was created; a new instance is needed to see later table changes.
    /// </summary>
    public class FormularioProvider
    {
        /// <summary>
        /// Bookmark cache. CaricaSegnalibri hands out this same instance, and
        /// CaricaSegnalibriFiltri copies entries out of it.
        /// </summary>
        private ObservableCollection<Segnalibri> ListaSegnaLibri = new ObservableCollection<Segnalibri>();

        // AddOn - 11/01/2023- Problemi con Entity framework e popolazione di stringhe di dati della tabella attraverso relationship e include (problema con in convenzioni di denominazione).
        // Quindi uso una struttura dati per le tabelle che caricherò la prima volta una volta sola.
        private ObservableCollection<Tabelle> ListaDenominazioneUrbanistica = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Searched by Codice when CaricaDati meets the TipoLicenziamento column.
        /// </summary>
        private ObservableCollection<Tabelle> ListaTipoLicenziamentoUniemens = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Searched by Codice, after zero-padding, when CaricaDati meets the
        /// RappresentanteLegaleCaricaAzienda column.
        /// </summary>
        private ObservableCollection<Tabelle> ListaCarichprineVani = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Searched by Codice when CaricaDati meets the RappresentanteLegaleDocumentoTipoAzienda
        /// column.
        /// </summary>
        private ObservableCollection<Tabelle> ListaTipiDocumento = new ObservableCollection<Tabelle>();

        // Fine AddOn

        // Constructor
        public FormularioProvider()
        {
            // Loads every bookmark first; the next step narrows the list.
            ListaSegnaLibri = GestioneDB.CaricaDatiFiles<Segnalibri, segnalibri>();

            // Keeps only bookmarks with no Modulo or with Modulo "P". CaricaSegnalibriFiltri
            // applies the same test to filter definitions, so filters and bookmarks come from the
            // same subset.
            ListaSegnaLibri = new ObservableCollection<Segnalibri>(ListaSegnaLibri.Where(x => x.Modulo == null || x.Modulo == "P"));

            // AddOn - 11/01/2023- Problemi con Entity framework e popolazione di stringhe di dati della tabella attraverso relationship e include (problema con in convenzioni di denominazione).
            // Quindi uso una struttura dati per le tabelle che caricherò la prima volta una volta sola.

            ListaDenominazioneUrbanistica = GestoreTabelle.GetTabelle("DENOMURBAN");
            // Three lookups are fetched by table code and the last by a numeric table key. The
            // rewrites in CaricaDati search only these cached copies: by Id for the urban-name
            // prefix and by Codice for the rest.
            ListaTipoLicenziamentoUniemens = GestoreTabelle.GetTabelle("TIPOLICUNIEMENS");
            ListaCarichprineVani = GestoreTabelle.GetTabelle("CARICASOC");
            ListaTipiDocumento = GestoreTabelle.GetTabelle(73);

            // Fine AddOn

        }

        /// <summary>
        /// Returns one Studio per studio row, filled through GestioneDB.CopiaProprieta plus the
        /// company name taken from the related anagrafica row.
        /// </summary>
        public ObservableCollection<Studio> CaricaStudio()
        {
            ObservableCollection<Studio> ListaStudi = new ObservableCollection<Studio>();

            ListaStudi.Clear();

            // The context is disposed when the block ends, so the returned objects are plain
            // copies that are not tied to it.
            using (LibreriaDBContext context = new ())
            {
                foreach (studio record in context.studio.Include("anagrafica"))
                {
                    Studio tmpStudio = new();

                    GestioneDB.CopiaProprieta(record, tmpStudio);
                    // Relies on the Include above to have loaded anagrafica together with the
                    // studio row.
                    tmpStudio.RagionprineVane = record.anagrafica.RagionprineVane;
                    ListaStudi.Add(tmpStudio);
                }

                return ListaStudi;
            }
        }

        /// <summary>
        /// Lists the companies of one studio, matched through the studio navigation's Id. A studio
        /// with no companies gives an empty collection. Fields are copied one by one from the
        /// company row and its anagrafica.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende(int idstudio)
        {
            ObservableCollection<Aziende> ListaAziende = new ObservableCollection<Aziende>();

            Aziende tmpAziende;

            using (LibreriaDBContext context = new())
            {
                // Include loads anagrafica in the same query, because every field read below
                // except Id and Codice comes from it.
                foreach (aziende record in context.aziende.Include("anagrafica").Where(z => z.studio.Id == idstudio))
                {
                    tmpAziende = new Aziende();
                    tmpAziende.Id = record.Id;
                    tmpAziende.Codice = record.Codice;
                    tmpAziende.RagionprineVane = record.anagrafica.RagionprineVane;
                    tmpAziende.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    tmpAziende.PartitaIva = record.anagrafica.PartitaIva;

                    // A blank DescrizioneInterna falls back to the company name. For example, a
                    // null DescrizioneInterna and the name "Alfa Srl" give "Alfa Srl".
                    if (string.IsNullOrEmpty(record.anagrafica.DescrizioneInterna))
                    {
                        tmpAziende.DescrizioneInterna = record.anagrafica.RagionprineVane;
                    }
                    else
                    {
                        tmpAziende.DescrizioneInterna = record.anagrafica.DescrizioneInterna;

                    }

                    tmpAziende.IdAnagrafica = record.anagrafica.Id;

                    ListaAziende.Add(tmpAziende);
                }
            }

            return ListaAziende;
        }

        /// <summary>
        /// Lists the activities of one company by IdAziende. An unknown id gives an empty
        /// collection.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> ListaAttivita = new ObservableCollection<Aziendeattivita>();

            ListaAttivita.Clear();

            Aziendeattivita tmpAttivita;

            using (LibreriaDBContext context = new())
            {
                // Each row is filled through GestioneDB.CopiaProprieta, so the fields carried over
                // depend on that helper rather than on an explicit list here.
                foreach (aziendeattivita record in context.aziendeattivita.Where(x => x.IdAziende == idazienda))
                {
                    tmpAttivita = new Aziendeattivita();

                    GestioneDB.CopiaProprieta(record, tmpAttivita);


                    ListaAttivita.Add(tmpAttivita);
                }
            }

            return ListaAttivita;
        }

        // CaricaListaSegnaLibri(): ritorno la lista dei segnalibri.
        public ObservableCollection<Segnalibri> CaricaSegnalibri()
        {
            // Returns the cached instance itself, not a copy, so a caller that adds or removes
            // items changes what later calls and CaricaSegnalibriFiltri see.
            return ListaSegnaLibri;
        }

        /// <summary>
        /// Builds filter definitions, each with its own bookmark list. Include loads the table-name
        /// rows that the inner loop walks, so they come back in the same query.
        /// </summary>
        public ObservableCollection<Segnalibrifiltri> CaricaSegnalibriFiltri()
        {
            ObservableCollection<Segnalibrifiltri> ListaSegnalibriFiltri = new ObservableCollection<Segnalibrifiltri>();
            Segnalibrifiltri recordsf;

            using (LibreriaFilesContext context = new())
            {
                // Each filter gets a copy of every cached bookmark whose table name matches one of
                // bridator tables, compared without case, and sorted by Codice. The copies keep changes
                // on a filter from reaching the shared cache. A bookmark shared by two tables of
                // the same filter appears twice.
                foreach (segnalibrifiltri record in context.segnalibrifiltri.Include("segnalibrifiltritabelle").Where(x => x.Modulo == null || x.Modulo == "P"))
                {
                    recordsf = new Segnalibrifiltri();

                    GestioneDB.CopiaProprieta(record, recordsf);

                    recordsf.Segnalibri = new ObservableCollection<Segnalibri>();
                    ObservableCollection<Segnalibri> ListaTmp = new ();

                    foreach (Libreria.Model.segnalibrifiltritabelle recordsft in record.segnalibrifiltritabelle)
                    {
                        // Bookmarks are matched against the constructor's cached list, not against
                        // the database. A bookmark dropped by the Modulo test can therefore never
                        // appear in a filter.
                        var recordst = from stab in ListaSegnaLibri where stab.NomeTabella.ToUpper() == recordsft.NomeTabella.ToUpper() select stab;

                        Segnalibri recordstt;

                        foreach (Segnalibri recordsts in recordst)
                        {
                            recordstt = new();

                            GestioneDB.CopiaProprieta(recordsts, recordstt);
                            ListaTmp.Add(recordstt);
                        }
                    }

                    // OrderBy is stable, so bookmarks with the same Codice keep the order of the
                    // table rows that produced them.
                    var recordstf = ListaTmp.OrderBy(z => z.Codice);

                    foreach (var record1 in recordstf)
                    {
                        recordsf.Segnalibri.Add(record1);
                    }

                    ListaSegnalibriFiltri.Add(recordsf);
                }
            }
            return ListaSegnalibriFiltri;
        }

        /// <summary>
        /// Returns a flat list of filter-to-table links. Only the filter id and the table name are
        /// copied from each row.
        /// </summary>
        public ObservableCollection<Segnalibrifiltritabelle> CaricaSegnalibriFiltriTabelle()
        {
            ObservableCollection<Segnalibrifiltritabelle> ListaSegnalibriFiltriTabelle = new();

            using (LibreriaFilesContext context = new())
            {
                var recordsf = from segnat in context.segnalibrifiltritabelle select segnat;

                foreach (var record in recordsf)
                {
                    // Copying into new objects means the returned items stay usable after the
                    // context is disposed.
                    ListaSegnalibriFiltriTabelle.Add(new Segnalibrifiltritabelle() { IdSegnalibriFiltri = record.IdSegnalibriFiltri, NomeTabella = record.NomeTabella });
                }

                return ListaSegnalibriFiltriTabelle;
            }
        }

        /// <summary>
        /// Turns a free SQL text into runtime-typed objects, one per row. listacampi decides the
        /// properties: bookmarks are first reduced to one per Codice, then each bookmark with a
        /// table name becomes a public property named after its Codice, typed through VerificaTipo.
        /// Reader columns are matched to properties by exact, case-sensitive name, so the query's
        /// column names must equal the bookmark codes. Columns with no matching property are
        /// ignored.
        /// </summary>
        public ObservableCollection<object> CaricaDati(ObservableCollection<Segnalibri> listacampi, String stringaquery, Formulario.Model.Formulario formulariocorrente)
        {
            AssemblyName aName = new AssemblyName();
            aName.Name = "tmpAssembly";
            // A fresh assembly with a GUID name is built on every call, so each query gets bridator own
            // type and field set. Such assemblies are not collectible with Run access, so each
            // call adds another loaded assembly.
            AssemblyBuilder assemblyBuilder = AssemblyBuilder.DefineDynamicAssembly(new AssemblyName(Guid.NewGuid().ToString()), AssemblyBuilderAccess.Run);

            // The module holds a single type, "Interrogazioni". Because every call uses a new
            // assembly, that name never clashes with the type built by an earlier call.
            ModuleBuilder mb = assemblyBuilder.DefineDynamicModule("tmpModule");
            TypeBuilder tb = mb.DefineType("Interrogazioni", TypeAttributes.Public);

            // Keeps the first bookmark for each Codice. For example, [A from tab1, B, A from tab2]
            // becomes [A from tab1, B]. A code shared by two tables therefore defines one
            // property, and no property name is defined twice.
            ObservableCollection<Segnalibri> listacampionodoppi = new ObservableCollection<Segnalibri>();

            foreach (Segnalibri record in listacampi)
            {
                Segnalibri tmpsegnalibri = listacampionodoppi.FirstOrDefault(x => x.Codice == record.Codice);

                if (tmpsegnalibri == null)
                {
                    listacampionodoppi.Add(record);
                }
            }

            // Bookmarks with a blank NomeTabella get no property, so a column named after one of
            // them is skipped when rows are read.
            foreach (Segnalibri record in listacampionodoppi.Where(z => !string.IsNullOrEmpty(z.NomeTabella)))
            {
                string campo = record.Codice;

                //Scrivo le variabili tipo _variabile nella gestione delle property che utilizzano _variabile nel get e set.
                Type tipocampo = VerificaTipo(record.TipoCampo);

                // Each property is backed by a private field named with a leading underscore. For
                // example, Codice "Cognome" gives the field "_Cognome" behind the property
                // "Cognome".
                var field = tb.DefineField("_" + campo, tipocampo, FieldAttributes.Private);
                PropertyBuilder propertyBuilder = tb.DefineProperty(campo, PropertyAttributes.None, tipocampo, new Type[] { tipocampo });
                MethodAttributes getSetAttr = MethodAttributes.Public | MethodAttributes.HideBySig;

                // The getter loads the current instance, reads the backing field and returns it.
                var currGetMethod = tb.DefineMethod("get_value", getSetAttr, tipocampo, Type.EmptyTypes);
                var currGetIlGen = currGetMethod.GetILGenerator();

                currGetIlGen.Emit(OpCodes.Ldarg_0);
                currGetIlGen.Emit(OpCodes.Ldfld, field);
                currGetIlGen.Emit(OpCodes.Ret);

                // SET METHOD

                var currSetMethod = tb.DefineMethod("set_value", getSetAttr, null, new Type[] { tipocampo });


                var currSetIlGen = currSetMethod.GetILGenerator();

                // The setter pushes the instance and then the incoming value, and stores the value
                // into the backing field.
                currSetIlGen.Emit(OpCodes.Ldarg_0);
                currSetIlGen.Emit(OpCodes.Ldarg_1);
                currSetIlGen.Emit(OpCodes.Stfld, field);
                currSetIlGen.Emit(OpCodes.Ret);

                // Assign methods to property builder
                propertyBuilder.SetGetMethod(currGetMethod);
                propertyBuilder.SetSetMethod(currSetMethod);
            }

            // CreateType finishes the type, after which no members can be added. Every property
            // must therefore be defined by the loop above.
            Type objType = tb.CreateType();

            // DALLA TABELLA DINAMICA CARICHIAMO I RECORD DA INSERIRE.
            // PoiCaricareremo dentro il context dinamico queste record.
            // ISTANZIAMO LA PROPERTY INFO

            PropertyInfo[] listapi = objType.GetProperties();

            // This list is what the method returns. Its items are instances of the runtime type,
            // so callers reach their values through reflection or binding by property name.
            ObservableCollection<object> ListaRecord = new();

            using (LibreriaDBContext context = new())
            {
                // The connection is taken from the context and opened by hand, because a raw
                // command is run instead of an EF query.
                using (var connection = context.Database.GetDbConnection())
                {
                    connection.Open();
                    var command = connection.CreateCommand();

                    // The SQL text is run as given. Date limits must use the parameter names dal
                    // and al, and each parameter is added only when the matching form value is
                    // nonzero.
                    string query = String.Format(stringaquery);

                    // SE LA CONDIZIONE DAL è INSERITA ALLORA INSERIAMO ANCHE IL RIFERIMENTO.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(formulariocorrente.Dal))
                        command.Parameters.Add(new SqlParameter("dal", formulariocorrente.Dal));

                    // SE C'è LA CONDIZIONE AL SE DIVERSO DA ZERO, ALLORA INSERIAMO ANCHE IL RIFERIMENTO.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(formulariocorrente.Al))
                        command.Parameters.Add(new SqlParameter("al", formulariocorrente.Al));

                    command.CommandText = query;
                    // The reader walks rows forward once; each row is turned into an object before
                    // the next Read.
                    DbDataReader record = command.ExecuteReader();


                    // One new instance per row. A row with no matching columns still adds an
                    // instance, with every property at its default.
                    while (record.Read())
                    {
                        // Le istanze vengono create una all'interno del ciclo while poichè le propriety devono essere univoche per evitare ripetizioni di record.
                        Object istanzaBoundle = Activator.CreateInstance(objType);

                        // VOGLIO CICLARE SU OGNI CAMPO DEL RECORD E VADO A RICERCARE SULLE PROPRIETY RELATIVE LA RELATIVA PROPERTY E ASSEGNO IL VALORE
                        for (int i = 0; i < record.FieldCount; i++)
                        {
                            // TROVO LA PROPRIETA INTERNA ALLA TABELLA CON IL NOME DEL CAMPO
                            PropertyInfo newobj = istanzaBoundle.GetType().GetProperty(record.GetName(i));

                            // A DBNull column is skipped, so its property keeps its type's
                            // default: null for strings, zero or false for value types.
                            if (record.GetValue(i) != DBNull.Value)
                            {
                                // QUI FA OPERAZIONI DI CONVERSIONE DATI
                                if (newobj != null)
                                {
                                    // Values are converted only when the dynamic property type
                                    // equals the reader's field type exactly. A column whose CLR
                                    // type differs from the one VerificaTipo produced for bridator
                                    // bookmark is left at the property's default, with no error.
                                    if (newobj.PropertyType == record.GetFieldType(i))
                                    {
                                        // The branches below are chosen by column name. Each one
                                        // writes a string, so their bookmarks must be typed String
                                        // for the type check above to let them through.
                                        string nomecampo = record.GetName(i);

                                        // Substring match: any column whose name contains "Luogo",
                                        // "Comune" or "Localita" is treated as a cadastral code.
                                        // Bridator value is cast to string, so such a column must be a
                                        // string column. A code not found in ListaComuniNascita
                                        // leaves the property null rather than copying the raw
                                        // code.
                                        if ((nomecampo.Contains("Luogo") || nomecampo.Contains("Comune") || nomecampo.Contains("Localita") || nomecampo.Contains("RappresentanteLegaleDocumentoLuogoRilascioAzienda") == true))
                                        {
                                            if (record.GetValue(i) != null)
                                            {
                                                string codicecatastale = (string)record.GetValue(i);

                                                // The code is searched by exact match in the static
                                                // municipality list kept by RicercaComuneProvider.
                                                Comuni tmpcomune = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(z => z.CodiceCatastale == codicecatastale);

                                                if (tmpcomune != null)
                                                {
                                                    codicecatastale = tmpcomune.Descrizione;

                                                    // A municipality whose CodiceCatastale starts with
                                                    // any letter other than Z gets its CodiceAuto
                                                    // appended in brackets. For example, Descrizione
                                                    // "ROMA" with CodiceAuto "RM" gives "ROMA(RM)". A
                                                    // code starting with Z gives the description alone.
                                                    if (tmpcomune.CodiceCatastale.Substring(0, 1).ToUpper() != "Z")
                                                    {
                                                        codicecatastale = tmpcomune.Descrizione + "(" + tmpcomune.CodiceAuto + ")";
                                                    }

                                                    newobj.SetValue(istanzaBoundle, codicecatastale, null);
                                                }
                                            }
                                        }
                                        // ADDOn - 11/01/2023
                                        // Controllo se il campo è un campo di indirizzo per comporre correttamente la denominazione urbanistica
                                        else if ((nomecampo == "IndirizzoLegaleDipendente" || nomecampo == "IndirizzoLegaleAzienda" || nomecampo == "SedeIndirizzoLavoro" || nomecampo == "RappresentanteLegaleIndirizzoLegaleAzienda") == true)
                                        {
                                            if (record.GetValue(i) != null)
                                            {
                                                string tmpstr = string.Empty;

                                                // INDIRIZZO

                                                int? tmpiddenominazione = 0;

                                                // The column just before the address is read as the
                                                // urban-name id, cast to int, and the column just
                                                // after is appended. The query must therefore place
                                                // these three columns together in that order, and
                                                // the address column can be neither the first nor
                                                // the last. An empty previous value leaves the id at
                                                // 0, which adds no prefix.
                                                if (!string.IsNullOrEmpty(record.GetValue(i - 1).ToString()))
                                                    tmpiddenominazione = (int)record.GetValue(i - 1);

                                                if (!tmpiddenominazione.GetValueOrDefault(0).Equals(0))
                                                {
                                                    Tabelle tmptabella = ListaDenominazioneUrbanistica.FirstOrDefault(z => z.Id == tmpiddenominazione.GetValueOrDefault(0));

                                                    // The description is trimmed and followed by one
                                                    // space. For example, "VIA  " with address "Roma"
                                                    // and next column "10" gives "VIA Roma 10". A DBNull
                                                    // next column prints as empty text, leaving a
                                                    // trailing space.
                                                    if (tmptabella != null)
                                                        tmpstr = tmptabella.Descrizione.TrimEnd() + ' ';
                                                }

                                                // The column after the address is not skipped, so if
                                                // it also matches a bookmark property, it is written
                                                // again on bridator own.
                                                tmpstr = tmpstr + record.GetValue(i).ToString() + ' ' + record.GetValue(i + 1).ToString();
                                                newobj.SetValue(istanzaBoundle, tmpstr, null);
                                            }
                                        }
                                        else if (nomecampo == "RappresentanteLegaleCaricaAzienda")
                                        {
                                            if (record.GetValue(i) != null)
                                            {
                                                // An empty or unmatched code gives "Titolare". A
                                                // one-character code is zero-padded before the
                                                // lookup, so "5" is searched as "05". A match gives
                                                // the trimmed description followed by a space.
                                                string tmpstr = "Titolare";
                                                string codicecaricasociale = string.Empty;

                                                if (!string.IsNullOrEmpty(record.GetValue(i).ToString()))
                                                {
                                                    codicecaricasociale = (string)record.GetValue(i);
                                                    if (codicecaricasociale.Length == 1)
                                                        codicecaricasociale = "0" + codicecaricasociale;
                                                }

                                                if (!string.IsNullOrEmpty(codicecaricasociale))
                                                {
                                                    Tabelle tmptabella = ListaCarichprineVani.FirstOrDefault(z => z.Codice == codicecaricasociale);

                                                    if (tmptabella != null)
                                                        tmpstr = tmptabella.Descrizione.TrimEnd() + ' ';
                                                }


                                                newobj.SetValue(istanzaBoundle, tmpstr, null);
                                            }
                                        }
                                        else if (nomecampo == "TipoDistribuzioneOrarioSettimanaleDipendente")
                                        {
                                            string tmpstr = string.Empty;

                                            // DISTRIBUZ. ORARIO RECORD

                                            switch (record.GetValue(i).ToString())
                                            {
                                                case "5":

                                                    tmpstr = "dal Lunedi al Venerdi";

                                                    break;

                                                case "6":

                                                    // 6 GIORNI RIPOSO
                                                    tmpstr = "6 giorni riposo ";

                                                    // For type 6 the next column names the rest day.
                                                    // Both "0" and empty map to domenica. Any other
                                                    // value leaves only the prefix "6 giorni riposo ".
                                                    switch (record.GetValue(i + 1).ToString())
                                                    {
                                                        case "0":
                                                        case "":
                                                            tmpstr = tmpstr + "domenica";
                                                            break;
                                                        case "1":
                                                            tmpstr = tmpstr + "lunedi";
                                                            break;
                                                        case "2":
                                                            tmpstr = tmpstr + "martedi";
                                                            break;
                                                        case "3":
                                                            tmpstr = tmpstr + "mercoledi";
                                                            break;
                                                        case "4":
                                                            tmpstr = tmpstr + "giovedi";
                                                            break;
                                                        case "5":
                                                            tmpstr = tmpstr + "venerdi";
                                                            break;
                                                        case "6":
                                                            tmpstr = tmpstr + "sabato";
                                                            break;
                                                    }

                                                    break;
                                                // Type A skips the column right after the schedule
                                                // type and reads the next seven columns as Monday to
                                                // Sunday. An empty column writes riposo for that
                                                // day. For example, "8-17" in every day but Sunday
                                                // gives "LUN. 8-17 MAR. 8-17 MER. 8-17 GIOV. 8-17
                                                // VEN. 8-17 SAB. 8-17 DOM. riposo".
                                                case "A":
                                                    // 6 ORARIO SETTIMANALE
                                                    if (record.GetValue(i + 2).ToString() == "")
                                                    {
                                                        tmpstr = "LUN. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = "LUN. " + record.GetValue(i + 2).ToString();
                                                    }

                                                    if (record.GetValue(i + 3).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " MAR. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " MAR. " + record.GetValue(i + 3).ToString();
                                                    }

                                                    if (record.GetValue(i + 4).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " MER. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " MER. " + record.GetValue(i + 4).ToString();
                                                    }

                                                    if (record.GetValue(i + 5).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " GIOV. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " GIOV. " + record.GetValue(i + 5).ToString();
                                                    }

                                                    if (record.GetValue(i + 6).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " VEN. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " VEN. " + record.GetValue(i + 6).ToString();
                                                    }

                                                    if (record.GetValue(i + 7).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " SAB. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " SAB. " + record.GetValue(i + 7).ToString();
                                                    }

                                                    if (record.GetValue(i + 8).ToString() == "")
                                                    {
                                                        tmpstr = tmpstr + " DOM. riposo";
                                                    }
                                                    else
                                                    {
                                                        tmpstr = tmpstr + " DOM. " + record.GetValue(i + 8).ToString();
                                                    }


                                                    break;
                                                // Any other schedule type gives an empty string.
                                                default:
                                                    tmpstr = string.Empty;
                                                    break;
                                            }

                                            // Salta i campi successivi dell'orario
                                            i = i + 8;
                                            // The index was moved eight columns ahead for every
                                            // schedule type, not only A, so with the loop's own
                                            // step the next column read is nine after the schedule
                                            // type. A DBNull schedule type never reaches this
                                            // branch, so in that case nothing is skipped.
                                            newobj.SetValue(istanzaBoundle, tmpstr, null);

                                        }
                                        else if (nomecampo == "TipoLicenziamento")
                                        {
                                            string tmpstr = string.Empty;

                                            // Unmatched dismissal codes give an empty string. The
                                            // cast requires a string column.
                                            Tabelle tmptabella = ListaTipoLicenziamentoUniemens.FirstOrDefault(z => z.Codice == (string)record.GetValue(i));

                                            if (tmptabella != null)
                                            {
                                                tmpstr = tmptabella.Descrizione;

                                            }

                                            newobj.SetValue(istanzaBoundle, tmpstr, null);
                                        }
                                        else if (nomecampo == "ElementiRetributiviDipendente")
                                        {
                                            string elementiRetributiviStris = (string)record.GetValue(i);

                                            // An empty string leaves the property null.
                                            if (!string.IsNullOrEmpty(elementiRetributiviStris))
                                            {
                                                // The column holds sibling ElementiRetributivi
                                                // elements with no single root, so they are wrapped
                                                // to form a loadable document. For example, two
                                                // elements with codice 01 / valore 100 and codice 02
                                                // / valore 50 give "Elementi retributivi 01 100 02
                                                // 50 ". Each element's codice and valore children
                                                // are read directly.
                                                string tempStr = "<XMLFormulario>" + elementiRetributiviStris + "</XMLFormulario>";

                                                XmlDocument xdoc = new XmlDocument();

                                                xdoc.LoadXml(tempStr);

                                                XmlNodeList nodes = xdoc.DocumentElement.SelectNodes("//XMLFormulario/ElementiRetributivi");

                                                StringBuilder stringBuilder = new StringBuilder();

                                                stringBuilder.Append("Elementi retributivi ");

                                                foreach (XmlNode node in nodes)
                                                {
                                                    stringBuilder.Append(node["codice"].InnerText + " ");
                                                    stringBuilder.Append(node["valore"].InnerText + " ");
                                                }

                                                newobj.SetValue(istanzaBoundle, stringBuilder.ToString(), null);
                                            }
                                        }
                                        else if (nomecampo == "RappresentanteLegaleDocumentoTipoAzienda")
                                        {

                                            string tmpcampo = (string)record.GetValue(i);

                                            // An unmatched document code is kept as it is rather
                                            // than cleared.
                                            Tabelle tmptabella = ListaTipiDocumento.FirstOrDefault(z => z.Codice == tmpcampo);

                                            if (tmptabella != null)
                                                tmpcampo = tmptabella.Descrizione;

                                            newobj.SetValue(istanzaBoundle, tmpcampo, null);
                                        }
                                        //StatoRapportoLavoro
                                        else if (nomecampo == "StatoRapportoLavoro")
                                        {
                                            string tmpcampo = (string)record.GetValue(i);

                                            switch (tmpcampo)
                                            {
                                                case "F":
                                                    newobj.SetValue(istanzaBoundle, "In forza", null);
                                                    break;
                                                case "L":
                                                    newobj.SetValue(istanzaBoundle, "Licenziato", null);
                                                    break;
                                                case "S":
                                                    newobj.SetValue(istanzaBoundle, "Sospeso", null);
                                                    break;
                                                case "T":
                                                    newobj.SetValue(istanzaBoundle, "Attesa TFR", null);
                                                    break;
                                                case "I":
                                                    newobj.SetValue(istanzaBoundle, "Attesa Incentivo all'esodo", null);
                                                    break;
                                                case "P":
                                                    newobj.SetValue(istanzaBoundle, "Trasferito ad altra azienda", null);
                                                    break;

                                            }

                                        }
                                        else
                                        {

                                            // i campi devono corrispondere, sia come nome che come tipo dati.
                                            // vado a leggere nella tabella il VALORE DEL CAMPO CHIAMATO NOMECAMPO
                                            newobj.SetValue(istanzaBoundle, record.GetValue(i), null);
                                        }

                                    }
                                }
                            }
                        }

                        // The instance is added even when some of its columns were skipped or left
                        // at their defaults.
                        ListaRecord.Add(istanzaBoundle);
                    }
                }


                // RITORNO ITEMSOURCE
                return ListaRecord;


            }

        }

        /// <summary>
        /// Saves a Tabulato as an XML formula. The object is serialized with XmlSerializer, read
        /// back as a string, and stored as Base64 of its ASCII bytes. An idformula of 0 inserts a
        /// new row. Any other id must exist, because First throws when no row matches. Tipo,
        /// license, name, attachment and timestamp are overwritten on every save.
        /// </summary>
        internal void AggiornaTabulato(int idformula, Tabulato tabulatoCorrente)
        {
            // The row is tagged with the current license number, or 9999 in debug mode.
            // CaricaFormule uses the same substitution, so saved rows are listed under the same
            // rule.
            int tmplicenzia = Convert.ToInt32(InfoGlobali.LicenzaUso);

            // SE SONO IN DEBUG SONO SENZA LICENZA
            if (InfoGlobali.ModalitaDebug == true)
            {
                tmplicenzia = 9999;
            }

            using (LibreriaSystemContext context = new())
            {
                XmlSerializer serializer = new XmlSerializer(typeof(Tabulato));

                using (var stream = new MemoryStream())
                {
                    serializer.Serialize(stream, tabulatoCorrente);

                    // Rewinds the stream so the reader starts at the serialized text instead of at
                    // its end.
                    stream.Position = 0;

                    string xmlSerializzato = new StreamReader(stream).ReadToEnd();

                    string fileallegato = Convert.ToBase64String(ASCIIEncoding.ASCII.GetBytes(xmlSerializzato));

                    formule tmpformula = new();

                    if (idformula != 0)
                        tmpformula = context.formule.First(x => x.Id == idformula);

                    tmpformula.Tipo = "XML";
                    tmpformula.LicenzaUso = tmplicenzia;
                    tmpformula.Nome = tabulatoCorrente.Nome;
                    tmpformula.FileAllegato = fileallegato;
                    tmpformula.Data = DateTime.Now;

                    if (idformula == 0)
                        context.formule.Add(tmpformula);

                    context.SaveChanges();

                    // The local save is already committed here. The web-service copy is sent only
                    // when the connection check passes, and nothing done after this point rolls
                    // back the database change.
                    if (Libreria.Varie.VerificaConnessione())
                    {
                        // AddOn - 09/03/2023 - Aggiorno file per Sincro Web Services.
                        WSAttivazioni.DatiFormule recordFormule = new();

                        // The copy happens after SaveChanges, so a newly inserted row carries bridator
                        // generated Id to the service.
                        GestioneDB.CopiaProprieta(tmpformula, recordFormule);

                        // A new service client is created for each call through EndPoints.
                        WSAttivazioniSoapClient clientWebServicesSoap = EndPoints.CreaIstanzaWSAttivazioni();
                        clientWebServicesSoap.PutDatiFormule(recordFormule);
                    }
                }
            }

        }

        /// <summary>
        /// Saves an RTF document the same way AggiornaTabulato saves XML, except that FileAllegato
        /// is stored exactly as given. An Id of 0 inserts a new row. documentoCorrente.Id is not
        /// set here after an insert; RecuperaIdDocumento can look up the new id by type, name and
        /// license.
        /// </summary>
        internal void AggiornaDocumento(Formule documentoCorrente)
        {

            int tmplicenzia = Convert.ToInt32(InfoGlobali.LicenzaUso);

            // SE SONO IN DEBUG SONO SENZA LICENZA
            if (InfoGlobali.ModalitaDebug == true)
            {
                tmplicenzia = 9999;
            }

            using (LibreriaSystemContext context = new())
            {
                formule tmpformula = new();

                if (documentoCorrente.Id != 0)
                    tmpformula = context.formule.First(x => x.Id == documentoCorrente.Id);

                tmpformula.Tipo = "RTF";
                tmpformula.LicenzaUso = tmplicenzia;
                tmpformula.Nome = documentoCorrente.Nome;
                tmpformula.FileAllegato = documentoCorrente.FileAllegato;
                tmpformula.Data = DateTime.Now;

                if (documentoCorrente.Id == 0)
                    context.formule.Add(tmpformula);

                context.SaveChanges();

                if (Libreria.Varie.VerificaConnessione())
                {
                    // AddOn - 09/03/2023 - Aggiorno file per Sincro Web Services.
                    WSAttivazioni.DatiFormule recordFormule = new();

                    // The copy is made after SaveChanges, so a newly inserted row passes its
                    // database-generated Id to the service.
                    GestioneDB.CopiaProprieta(tmpformula, recordFormule);

                    WSAttivazioniSoapClient clientWebServicesSoap = EndPoints.CreaIstanzaWSAttivazioni();
                    clientWebServicesSoap.PutDatiFormule(recordFormule);
                }
            }

          }

        /// <summary>
        /// Deletes by Id. An Id of 0 means an unsaved formula and does nothing. The service is told
        /// which record to remove by the type, name and license on the argument, so LicenzaUso must
        /// have a value whenever the connection check passes.
        /// </summary>
        internal void CancellaFormula(Formule formula)
        {
            using (LibreriaSystemContext context = new())
            {
                if (formula.Id != 0)
                {
                    formule tmpformula = context.formule.First(x => x.Id == formula.Id);

                    context.formule.Remove(tmpformula);

                    context.SaveChanges();

                    if (Libreria.Varie.VerificaConnessione())
                    {
                        // AddOn - 09/03/2023 - Cancello file per Sincro Web Services.
                        WSAttivazioniSoapClient clientWebServicesSoap = EndPoints.CreaIstanzaWSAttivazioni();
                        clientWebServicesSoap.CancellaDatiFormule(formula.Tipo, formula.Nome, formula.LicenzaUso.Value);
                    }
                }
            }
        }

        internal ObservableCollection<Formule> CaricaFormule(string tipo)
        {
            // As in the save methods, debug mode replaces the license with 9999, so only rows
            // saved under that number or with no license are listed.
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            // SE SONO IN DEBUG SONO SENZA LICEN
            if (InfoGlobali.ModalitaDebug == true)
            {
                licenzauso = 9999;
            }

            ObservableCollection<Formule> Formule = new();
            Formule.Clear();

            Formule tmpformula;

            using (LibreriaSystemContext context = new())
            {
                // Keeps rows of the requested type whose license is null or equal to the current
                // one, so unlicensed rows are visible to every installation.
                foreach (var formula in context.formule.Where(x => x.Tipo == tipo && (x.LicenzaUso == null || x.LicenzaUso == licenzauso)))
                {
                    tmpformula = new Formule();
                    GestioneDB.CopiaProprieta(formula, tmpformula);

                    Formule.Add(tmpformula);
                }
            }

            // Sorts by Nome into a new collection, which is the one returned.
            ObservableCollection<Formule> ListaFormule = new (Formule.OrderBy(o=>o.Nome));

            return ListaFormule;
        }

        // Funzione per la verifica del Tipo da scrivere come Tipo per il campo dinamico.
        private Type VerificaTipo(string td)
        {
            // Maps the bookmark's TipoCampo name, matched exactly, to the CLR type of the dynamic
            // property. Any other name, including null, returns null. TinyInt maps to Byte, the
            // type a SQL Server reader reports for tinyint columns, so the type-equality check in
            // CaricaDati can succeed for them.
            Type tipocampo = null;

            switch (td)
            {
                case "Boolean":
                    tipocampo = typeof(Boolean);
                    break;
                case "TinyInt":
                    tipocampo = typeof(Byte);
                    break;
                case "Int32":
                    tipocampo = typeof(int);
                    break;
                case "Int16":
                    tipocampo = typeof(Int16);
                    break;
                case "Decimal":
                    tipocampo = typeof(decimal);
                    break;
                case "String":
                    tipocampo = typeof(string);
                    break;
                case "DateTime":
                    tipocampo = typeof(DateTime);
                    break;
                default:
                    break;
            }

            return tipocampo;
        }

        internal int RecuperaIdDocumento(Formule documentoCorrente)
        {
            using (LibreriaSystemContext context = new())
            {
                // Looks up a formula by type, name and license. First throws when no row matches,
                // and returns the first row when several do.
                formule tmpformula = context.formule.First(x => x.Tipo == documentoCorrente.Tipo && x.Nome == documentoCorrente.Nome && x.LicenzaUso == documentoCorrente.LicenzaUso);

                return tmpformula.Id;
            }
        }

        internal void AggiornaFormula(Formule record)
        {
            using (LibreriaSystemContext context = new())
            {
                // Updates only Area on an existing formula; the row must exist, since First throws
                // otherwise. The other fields of record are ignored, and no web-service copy is
                // sent.
                formule tmpformula = context.formule.First(z => z.Id == record.Id);
                tmpformula.Area = record.Area;
                context.SaveChanges();
            }
        }
    }
}
