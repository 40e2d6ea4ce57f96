/*
 * Fills an RTF form template with values and shows the result as a printable document.
 * StampaDocumento loads the template from the shared Formulario folder, turns the value dictionary
 * into a one-object record of a type generated at runtime, and collects each [#code#] marker found
 * in the template text. CreaReportDocumento then cuts the template at [#SaltoPagina#] markers,
 * replaces markers in each segment by editing that segment's RTF text, moves the filled blocks
 * into one paged FlowDocument and hands it to a dialog. The instance comes from a lazily built
 * singleton, whose constructor fixes the folder path once.
 */
using System;
using System.Reflection.Emit;
using System.IO;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Xps;
using System.Windows.Documents;
using System.Reflection;
using Libreria;
using Main;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Windows.Markup;
using System.Windows.Input;
using LibreriaFormulario.Model;
using System.Windows.Threading;
using System.Linq;
using System.Text;

namespace LibreriaFormulario
{
    public class LibreriaFormulario
    {
        /// <summary>
        /// UNC path of the template folder, built once in the constructor; each template is read
        /// from here as name plus ".rtf".
        /// </summary>
        private string nomedirectoryformulario;
        /// <summary>
        /// Date printed for the DataStampaDocumento bookmark by
        /// CreaReportDocumentoValorizzaSegnalibro.
        /// </summary>
        private DateTime datadocumento;
        //SINGLETON
        private static LibreriaFormulario istance;
        private ObservableCollection<Segnalibri> listasegnalibri; 
        private static Tabelle documentocorrente;

        //Singleton
        public static LibreriaFormulario Formulario()
        {
            // The instance is created on the first call, so the folder check in the constructor
            // runs only once.
            if (istance == null)
                istance = new LibreriaFormulario();
            return istance;
        }
        private LibreriaFormulario()
        {
            // Builds the path from InfoGlobali and creates the folder when it is absent, so a
            // later template load fails on a missing file rather than on a missing folder.
            this.nomedirectoryformulario = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Formulario";
            if (!Directory.Exists(this.nomedirectoryformulario))
                Directory.CreateDirectory(this.nomedirectoryformulario);
        }

        /// <summary>
        /// datistampa maps bookmark codes to their values, and nomedocumento is the template file
        /// name without its .rtf extension.
        /// </summary>
        public void StampaDocumento(Dictionary<string, object> datistampa, string nomedocumento)
        {
            ObservableCollection<Segnalibri> listasegnalibri = new ObservableCollection<Segnalibri>();
            RichTextBox mainrichtextbox = new RichTextBox();
            // The range spans the whole empty box, so loading RTF into it makes the template the
            // box's entire content.
            var RTFText = new TextRange(mainrichtextbox.Document.ContentStart, mainrichtextbox.Document.ContentEnd);
            documentocorrente = new Tabelle();
            // FileMode.Open throws when the template file does not exist, and the stream is closed
            // once the load finishes.
            using (FileStream fileStream = new FileStream(this.nomedirectoryformulario + "\\" + nomedocumento + ".rtf", System.IO.FileMode.Open))
                RTFText.Load(fileStream, DataFormats.Rtf);

            AssemblyName name = new AssemblyName();
            name.Name = "tmpAssembly";
            // The generated type exists only in memory, and a new dynamic assembly is defined on
            // every call.
            AssemblyBuilder tmpAssemblyBuilder = AssemblyBuilder.DefineDynamicAssembly(name, AssemblyBuilderAccess.Run);
            ModuleBuilder tmpModuleBuilder = tmpAssemblyBuilder.DefineDynamicModule("tmpModule");
            ObservableCollection<object> myObject = new ObservableCollection<object>();
           
            TypeBuilder tb = tmpModuleBuilder.DefineType("formulario", TypeAttributes.Public);
            // Each non-null entry becomes a public property named after its key and typed as the
            // value's runtime type; null entries get no property at all, so their bookmarks later
            // resolve to null.
            foreach (KeyValuePair<string, object> prop in datistampa)
            {
                if (prop.Value == null)
                {
                    continue;
                }
                Type type = prop.Value.GetType();
                MethodAttributes getSetAttr = MethodAttributes.Public | MethodAttributes.HideBySig;

                PropertyBuilder myProperty = tb.DefineProperty(prop.Key, System.Reflection.PropertyAttributes.None, type, new Type[] { type });
                MethodBuilder propertyGetter = tb.DefineMethod("get_value", getSetAttr, type, Type.EmptyTypes);
                MethodBuilder propertySetter = tb.DefineMethod("set_value", getSetAttr, null, new Type[] { type });
                FieldBuilder fieldBuilder = tb.DefineField("_" + prop.Key, type, FieldAttributes.Private);
                // The getter loads the private backing field "_"+key from this, and the setter
                // stores its argument into that field.
                ILGenerator getPropGen = propertyGetter.GetILGenerator();
                getPropGen.Emit(OpCodes.Ldarg_0);
                getPropGen.Emit(OpCodes.Ldfld, fieldBuilder);
                getPropGen.Emit(OpCodes.Ret);
                ILGenerator setPropGen = propertySetter.GetILGenerator();
                setPropGen.Emit(OpCodes.Ldarg_0);
                setPropGen.Emit(OpCodes.Ldarg_1);
                setPropGen.Emit(OpCodes.Stfld, fieldBuilder);
                setPropGen.Emit(OpCodes.Ret);
                myProperty.SetGetMethod(propertyGetter);
                myProperty.SetSetMethod(propertySetter);
                myProperty.SetGetMethod(propertyGetter);
                myProperty.SetSetMethod(propertySetter);
            }
            // Values can only be set after CreateType, and the new instance starts with default
            // field values.
            Type formulariorecord = tb.CreateType();
            object oRecordDataset = Activator.CreateInstance(formulariorecord);
            foreach (KeyValuePair<string, object> prop in datistampa)
            {
                if (prop.Value == null)
                {
                    continue;
                }
                // Only non-null entries reach this point, and each of them got a property of the
                // same name above.
                PropertyInfo pi = oRecordDataset.GetType().GetProperty(prop.Key);
                pi.SetValue(oRecordDataset, prop.Value);
            }
            // The record list holds exactly one object, yet CreaReportDocumento still loops over
            // it and separates records with page breaks.
            myObject.Add(oRecordDataset);

            //Segnalibri
            var nomedocumento2 = new TextRange(mainrichtextbox.Document.ContentStart, mainrichtextbox.Document.ContentEnd).Text;
            // For "Caro [#Nome#]" the start is 5, the "#]" is at 11, and the code taken is "Nome".
            // A code used twice is listed twice, and a "[#" with no later "#]" gives a negative
            // Substring length and throws.
            int segnalibrostart = nomedocumento2.IndexOf("[#");
            while (segnalibrostart > -1)
            {
                var segnalibroend = nomedocumento2.IndexOf("#]", segnalibrostart);
                listasegnalibri.Add(new Segnalibri()
                {
                    Codice = nomedocumento2.Substring(segnalibrostart + 2, segnalibroend - segnalibrostart - 2)
                });
                // The search resumes two characters after the current start, so markers that
                // follow one another are each found.
                segnalibrostart = nomedocumento2.IndexOf("[#", segnalibrostart + 2);
            }

            // Invoke goes through the current thread's dispatcher and returns only after the
            // report build, including its dialog, has finished.
            Dispatcher.CurrentDispatcher.Invoke(
                 DispatcherPriority.Background,
                 new Action(() => {
                     this.CreaReportDocumento(myObject, listasegnalibri, mainrichtextbox);
                 }));
        }
        private void CreaReportDocumento(ObservableCollection<object> lista, ObservableCollection<Segnalibri> listasegnalibri, RichTextBox mainrichtextbox)
        {
            // The wait cursor stays until the dialog returns at the end of the method.
            Mouse.OverrideCursor = Cursors.Wait;
            FlowDocument fdocnuovodocumento = this.CreaReportDocumentoNuovoDocumento();
            // Only the copy's plain text is read, to find the positions of the page-break markers.
            FlowDocument fdoccopiaoriginale = this.CreaReportDocumentoCopiaOriginale(mainrichtextbox);
            object tmplock = new object();
            foreach (var r in lista)
            {
                lock (tmplock)
                {

                    ObservableCollection<FlowDocument> listafldocdacopiare = new ObservableCollection<FlowDocument>();
                    var rs = new MemoryStream();
                    //Nel caso di saltopagina devo ritagliare dal testo iniziale i vari segmenti.
                    var docintero = new TextRange(fdoccopiaoriginale.ContentStart, fdoccopiaoriginale.ContentEnd).Text;
                    // With no [#SaltoPagina#] in the text the loop is skipped, and the whole
                    // template becomes a single segment.
                    int pos = docintero.IndexOf("[#SaltoPagina#]", 0);
                    TextPointer inizio = mainrichtextbox.Document.ContentStart;
                    while (pos >= 0)
                    {
                        FlowDocument tmplistafldocdacopiare = new FlowDocument();
                        rs = new MemoryStream();
                        // Cuts from the previous cut point to the marker, using the text index as
                        // a TextPointer offset; saving and reloading through rs copies that piece
                        // into a new FlowDocument.
                        var tr = new TextRange(inizio, mainrichtextbox.Document.ContentStart.GetPositionAtOffset(pos));
                        tr.Save(rs, DataFormats.Rtf);
                        TextRange tr1 = new TextRange(tmplistafldocdacopiare.ContentEnd, tmplistafldocdacopiare.ContentEnd);
                        tr1.Load(rs, DataFormats.Rtf);
                        listafldocdacopiare.Add(tmplistafldocdacopiare);
                        // The next segment starts at this marker, so the marker text leads each
                        // later segment; it is collected as bookmark SaltoPagina and becomes empty
                        // text unless datistampa holds a non-null SaltoPagina value.
                        inizio = mainrichtextbox.Document.ContentStart.GetPositionAtOffset(pos);
                        // With markers at text indices 100 and 300, the first cut is at offset 100
                        // and the second at 300 + 15 × 1 = 315, the marker being 15 characters
                        // long; the search after that starts from 330.
                        pos = docintero.IndexOf("[#SaltoPagina#]", pos + "[#SaltoPagina#]".Length);
                        if (pos > -1)
                            pos += "[#SaltoPagina#]".Length * listafldocdacopiare.Count();
                    }
                    rs = new MemoryStream();
                    FlowDocument ultimodocumento = new FlowDocument();
                    // The tail from the last cut to the end forms the final segment, so the list
                    // holds one more segment than there were loop passes.
                    TextRange trfine = new TextRange(inizio, mainrichtextbox.Document.ContentEnd);
                    trfine.Save(rs, DataFormats.Rtf);
                    TextRange trfinecarica = new TextRange(ultimodocumento.ContentEnd, ultimodocumento.ContentEnd);
                    trfinecarica.Load(rs, DataFormats.Rtf);
                    listafldocdacopiare.Add(ultimodocumento);
                    FlowDocument fPrevious = null;
                    // Each segment gets bridator bookmarks replaced separately. The blocks of the
                    // previous segment are added again before a page-break section, so every
                    // segment except the last appears twice.
                    foreach (var fdocdacopiare in listafldocdacopiare)
                    {
                        //Dopo aver effettuato la selezione del documento da stampare valorizzo i segnalibri.
                        if (fPrevious != null)
                        {
                            // The loop goes over a copied list rather than the live Blocks
                            // collection while those blocks are added to another document.
                            var test1 = new List<Block>(fPrevious.Blocks);
                            foreach (Block b in test1)
                            {
                                fdocnuovodocumento.Blocks.Add(b);
                            }
                            // An empty section whose BreakPageBefore starts the current segment on
                            // a new page.
                            fdocnuovodocumento.Blocks.Add(new Section()
                            { BreakPageBefore = true});
                        }

                        foreach (var segnalibro in listasegnalibri)
                        {
                            object valoredaassegnare = null;
                            try
                            {
                                // A code with no matching property makes GetProperty return null;
                                // the NullReferenceException from GetValue is caught and means no
                                // value.
                                valoredaassegnare = r.GetType().GetProperty(segnalibro.Codice).GetValue(r);
                            }
                            catch (NullReferenceException e)
                            {
                                valoredaassegnare = null;
                            }

                            string valoredaassegnareLabel;
                            // With no value, the label comes from the date and time switch when
                            // the bookmark has no NomeTabella, and is empty otherwise.
                            if (valoredaassegnare == null)
                            {
                                valoredaassegnareLabel = String.Empty;
                                Segnalibri tmp = listasegnalibri.First(x => x.Codice == segnalibro.Codice);
                                if (String.IsNullOrEmpty(tmp.NomeTabella))
                                    valoredaassegnareLabel = this.CreaReportDocumentoValorizzaSegnalibro(tmp.Codice);
                            }
                            else
                                valoredaassegnareLabel = valoredaassegnare.ToString();

                            // DateTime.MinValue is printed as empty, and any other date as its
                            // short date in the current culture.
                            if (segnalibro.TipoCampo == "DateTime")
                            {
                                //Sostituisco il valore problemi con i nulli
                                if ((DateTime)valoredaassegnare == DateTime.MinValue)
                                    valoredaassegnareLabel = String.Empty;
                                else
                                    valoredaassegnareLabel = ((DateTime)valoredaassegnare).ToShortDateString();
                            }

                            TextRange toToStreamRange = new TextRange(fdocdacopiare.ContentStart, fdocdacopiare.ContentEnd);
                            var htmlString = "";

                            using (MemoryStream ms = new MemoryStream())
                            {
                                // The whole segment's RTF is decoded to a string with
                                // Encoding.Default and encoded back with the same encoding after
                                // the replace.
                                toToStreamRange.Save(ms, System.Windows.DataFormats.Rtf);
                                htmlString = Encoding.Default.GetString(ms.ToArray());
                            }
                            // A plain string replace on RTF matches a marker only when it appears
                            // in the RTF with no formatting codes inside it, and it replaces every
                            // such occurrence in the segment.
                            htmlString = htmlString.Replace("[#" + segnalibro.Codice + "#]", valoredaassegnareLabel);
                            rs = new MemoryStream(Encoding.Default.GetBytes(htmlString));
                            TextRange tr2 = new TextRange(fdocdacopiare.ContentStart, fdocdacopiare.ContentEnd);
                            // Loading over the full range replaces the segment's content with the
                            // edited RTF before the next bookmark is processed.
                            tr2.Load(rs, DataFormats.Rtf);
                        }
                        fPrevious = fdocdacopiare;
                        // The filled segment's blocks are appended to the output in their order.
                        var test = new List<Block>(fdocdacopiare.Blocks);
                        foreach (Block b in test)
                        {
                            fdocnuovodocumento.Blocks.Add(b);
                        }
                    }

                }
                // Compares by reference with the last record, so no page break follows the final
                // one.
                if (lista.Last() != r)
                {
                    fdocnuovodocumento.Blocks.Add(new Section()
                    { BreakPageBefore = true });
                }
            }
            // Sizes are device-independent units of 1/96 inch; a column width equal to the page
            // width keeps the text in one column.
            fdocnuovodocumento.PageHeight = 1122.3987;
            fdocnuovodocumento.PageWidth = 793.5987;
            fdocnuovodocumento.PagePadding = new Thickness(50);
            fdocnuovodocumento.ColumnGap = 0;
            fdocnuovodocumento.ColumnWidth = 793.5987;
            // The finished document goes to a dialog, and the arrow cursor comes back once
            // ShowDialog returns.
            ElsatixXPS elsatixXPS = new ElsatixXPS(fdocnuovodocumento);
            elsatixXPS.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;

        }
        /// <summary>
        /// Creates the empty output document with the page size that CreaReportDocumento sets again
        /// before display.
        /// </summary>
        private FlowDocument CreaReportDocumentoNuovoDocumento()
        {
            FlowDocument fdocnuovodocumento = new FlowDocument();
            fdocnuovodocumento.PageWidth = 793.5987;
            fdocnuovodocumento.PageHeight = 1122.3987;

            return fdocnuovodocumento;
        }
        /// <summary>
        /// Saves the box's content into a memory stream and loads that stream into the end of a new
        /// FlowDocument.
        /// </summary>
        private FlowDocument CreaReportDocumentoCopiaOriginale(RichTextBox mainrichtextbox)
        {
            FlowDocument fdoccopiaoriginale = new FlowDocument();
            TextRange tformuladacopiare = new TextRange(mainrichtextbox.Document.ContentStart, mainrichtextbox.Document.ContentEnd);
            var rs = new MemoryStream();
            XamlWriter.Save(tformuladacopiare, rs);
            tformuladacopiare.Save(rs, DataFormats.XamlPackage);
            TextRange tr1 = new TextRange(fdoccopiaoriginale.ContentEnd, fdoccopiaoriginale.ContentEnd);
            tr1.Load(rs, DataFormats.XamlPackage);

            return fdoccopiaoriginale;
        }
        /// <summary>
        /// Computes labels for codes that have no value: DataStampa gives today's short date, and
        /// OraStampa gives 24-hour time with two digits each (9:05 gives "09:05").
        /// DataStampaDocumento gives datadocumento unless IsNullOrZero rejects it, and any other
        /// code gives an empty string.
        /// </summary>
        private string CreaReportDocumentoValorizzaSegnalibro(string codice)
        {
            string codicelabel = String.Empty;

            switch (codice)
            {
                case "DataStampa":
                    codicelabel = DateTime.Now.ToShortDateString();
                    break;
                case "OraStampa":
                    codicelabel = DateTime.Now.TimeOfDay.Hours.ToString("00") + ":" + DateTime.Now.TimeOfDay.Minutes.ToString("00");
                    break;
                case "DataStampaDocumento":
                    if (!datadocumento.IsNullOrZero())
                        codicelabel = datadocumento.ToShortDateString();
                    break;
            }

            return codicelabel;
        }

    }
}
