using Microsoft.Office.Interop.Excel;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;

namespace Libreria
{
    public class FunzioniExcel
    {
        // Create Excel objects.
        Microsoft.Office.Interop.Excel.Application xlApp;
        Microsoft.Office.Interop.Excel.Workbook xlWorkBook;
        Microsoft.Office.Interop.Excel.Worksheet xlWorkSheet;

        public FunzioniExcel(string filename, bool swcrea, bool swsololettura)
        {
            // Load up the Excel file
            // Create Excel objects.
            xlApp = new Microsoft.Office.Interop.Excel.Application();
            // The arguments are passed by position: ReadOnly is swsololettura,
            // IgnoreReadOnlyRecommended is true, Origin is Windows, Delimiter is tab, Editable and
            // Notify are false, and AddToMru is true. swcrea is not read here.
            xlWorkBook = xlApp.Workbooks.Open(filename, Type.Missing, swsololettura, Type.Missing, Type.Missing, Type.Missing, true, Microsoft.Office.Interop.Excel.XlPlatform.xlWindows, "\t", false, false, 0, true);
            // Sheet indexes in Interop are 1-based, so this selects the first worksheet.
            xlWorkSheet = xlWorkBook.Worksheets[1];
        }
        public FunzioniExcel(string filename)
        {
            // Load up the Excel file
            // Create Excel objects.
            xlApp = new Microsoft.Office.Interop.Excel.Application();
            // The Excel window is shown only for this one LicenzaUso value. In every other case it
            // stays hidden.
            if (InfoGlobali.LicenzaUso == "45") xlApp.Visible = true;

            xlWorkBook = xlApp.Workbooks.Open(filename, Type.Missing);
            xlWorkSheet = xlWorkBook.Worksheets[1];
        }
        /// <summary>
        /// Crea una nuova cartella di lavoro
        /// </summary>
        /// <param name="filename"></param>
        /// <param name="swcrea"></param>
        public FunzioniExcel(string filename, bool swcrea)
        {
            // Load up the Excel file
            // Create Excel objects.
            xlApp = new Microsoft.Office.Interop.Excel.Application();

            // Worksheets are 1-based here as well. The new workbook's first sheet becomes the
            // current one.
            xlWorkBook = xlApp.Workbooks.Add(Type.Missing);
            xlWorkSheet = xlWorkBook.Worksheets[1];
        }
        public void CambiaFoglio(string nomefoglio)
        {
            xlWorkSheet = xlWorkBook.Sheets[nomefoglio];
        }
        public void CambiaFoglio(int numerofoglio)
        {
            xlWorkSheet = xlWorkBook.Worksheets[numerofoglio];
        }
        public void CopiaFoglio(int numerofoglio, int numerodestinazione)
        {
            xlWorkSheet = xlWorkBook.Worksheets[numerofoglio];
            // If the destination index does not exist yet, a sheet is added after the last
            // worksheet so that Sheets[numerodestinazione] can be resolved. This only covers a gap
            // of one sheet.
            if (xlWorkBook.Sheets.Count < numerodestinazione)
            {
                xlWorkBook.Sheets.Add(Type.Missing, xlWorkBook.Worksheets[xlWorkBook.Worksheets.Count], 1, Type.Missing);
            }
            // Copy with one argument places the copy before the given sheet. The copy ends up at
            // index numerodestinazione, and the sheet that was there moves one place to the right.
            // xlWorkSheet still refers to the source sheet.
            xlWorkSheet.Copy(xlWorkBook.Sheets[numerodestinazione]);
        }
        public void CambiaNomeFoglio(int numerofoglio, string nomefoglio)
        {
            xlWorkSheet = xlWorkBook.Worksheets[numerofoglio];
            xlWorkSheet.Name = nomefoglio;
        }


        public void ScriviCella(string cella, object valore)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            cell.Value = valore;
        }


        /// <summary>
        /// Scrive il valore nella cella
        /// </summary>
        /// <param name="rigo"></param>
        /// <param name="colonna"></param>
        /// <param name="valore"></param>
        public void ScriviCella(int rigo, int colonna, object valore)
        {
            xlWorkSheet.Cells[rigo, colonna] = valore;
        }

        /// <summary>
        /// Scrive il valore nella cella
        /// </summary>
        public void ScriviCellaTesto(string cella, string valore)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            // The text format is set before the value is assigned. Otherwise Excel would parse the
            // value as it is written; for example, "007" would lose bridator leading zeros.
            cell.Cells.NumberFormat = "@";
            cell.Value = valore;
        }

        /// <summary>
        /// Scrive il valore nella cella
        /// </summary>
        /// <param name="riga"></param>
        /// <param name="colonna"></param>
        /// <param name="valore"></param>
        public void ScriviCella(int riga, string colonna, object valore)
        {
            xlWorkSheet.Cells[riga, colonna].Value = valore;
        }

        /// <summary>
        /// Scrive il valore nella cella
        /// </summary>
        /// <param name="riga"></param>
        /// <param name="colonna"></param>
        /// <param name="valore"></param>
        public void ScriviCellaTesto(int riga, int colonna, object valore)
        {
            // The same order applies here: the format is set first, then the value.
            xlWorkSheet.Cells[riga, colonna].NumberFormat = "@";
            xlWorkSheet.Cells[riga, colonna].Value = valore;
        }

        /// <summary>
        /// Unisce piu celle
        /// </summary>
        /// <param name="rigo"></param>
        /// <param name="colonna1"></param>
        /// <param name="colonna2"></param>
        public void UnisciCelle(int rigo, int colonna1, int colonna2)
        {
            xlWorkSheet.Range[xlWorkSheet.Cells[rigo, colonna1], xlWorkSheet.Cells[rigo, colonna2]].Merge();
        }

        public void FormatoNumeroricoCella(string cella, string formato)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            cell.NumberFormat = formato;
        }
        /// <summary>
        /// Scrive il valore nella cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="valore"></param>
        public void ScriviFormula(string cella, object valore)
        {
            string prova = valore.ToString();
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            cell.Formula = valore;
        }
        /// <summary>
        /// Colora la cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="colore"></param>
        public void ColoreCella(string cella, System.Drawing.Color colore)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            // ToOle converts the color to the BGR integer that Excel expects for Font.Color.
            cell.Font.Color = System.Drawing.ColorTranslator.ToOle(colore);
        }

        /// <summary>
        /// Colore RGB della cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="red"></param>
        /// <param name="green"></param>
        /// <param name="blue"></param>
        public void ColoreCellaRGB(string cella, int red, int green, int blue)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            cell.Interior.Color = System.Drawing.Color.FromArgb(red, green, blue);
        }
        /// <summary>
        /// imposta la dimenzione e carattere della cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="size"></param>
        /// <param name="carattere"></param>
        public void CarattereCella(string cella, decimal size, string carattere)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            // A value of zero means the size is left unchanged. In the same way, a null or empty
            // font name leaves the font unchanged.
            if (size != 0) cell.Font.Size = size;
            if (!string.IsNullOrEmpty(carattere)) cell.Font.Name = carattere;
        }

        /// <summary>
        /// apertura chiusura blocco foglio
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="tipoblocco"></param>
        /// <param name="password"></param>
        public void BloccoFoglio(string cella, bool tipoblocco, string password)
        {
            if (string.IsNullOrEmpty(cella))
            {
                // An empty cella applies the call to the whole sheet: true protects it and false
                // unprotects it with the same password. Cell Locked flags only take effect while
                // the sheet is protected.
                if (tipoblocco) xlWorkSheet.Protect(password,
                                    DrawingObjects: true,
                                    Contents: true,
                                    Scenarios: false); else xlWorkSheet.Unprotect(password);
            }
            else
            {
                Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
                // A non-empty cella only changes the Locked flag of that range.
                cell.Locked = tipoblocco;
            }
        }

        /// <summary>
        /// Nella cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="width"></param>
        /// <param name="ha"></param>
        /// <param name="va"></param>
        /// <param name="height"></param>
        public void DimensioniCella(string cella, decimal width, decimal ha, decimal va, decimal height)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            // Any argument that is 0 leaves the matching property unchanged. ha and va are passed
            // directly as Excel alignment constants.
            if (width != 0) cell.ColumnWidth = width;
            if (ha != 0) cell.HorizontalAlignment = ha;
            if (va != 0) cell.VerticalAlignment = va;
            if (height != 0) cell.RowHeight = height;
        }
        /// <summary>
        /// Allineamento della cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="allinemaneto"></param>
        public void AllineamentoCella(string cella, string allinemaneto)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];
            // Only "L", "R" and "C" are recognized. Any other value, including null, leaves the
            // alignment unchanged.
            switch (allinemaneto)
            {
                case "L":
                    cell.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft;
                    break;
                case "R":
                    cell.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight;
                    break;
                case "C":
                    cell.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter;
                    break;
                default:
                    break;
            }
        }
        public void AllineamentoCella(int rigo, int colonna, string allinemaneto)
        {
            switch (allinemaneto)
            {
                case "L":
                    xlWorkSheet.Cells[rigo, colonna].HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft;
                    break;
                case "R":
                    xlWorkSheet.Cells[rigo, colonna].HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight;
                    break;
                case "C":
                    xlWorkSheet.Cells[rigo, colonna].HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter;
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// imposta il bordo della cella
        /// </summary>
        /// <param name="cella"></param>
        /// <param name="bordo"></param>
        /// <param name="stile"></param>
        public void BordoCella(string cella, Microsoft.Office.Interop.Excel.XlBordersIndex bordo, decimal stile)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cella];

            // stile is passed as an Excel XlLineStyle value.
            cell.Borders[bordo].LineStyle = stile;
        }

        /// <summary>
        /// Scrive il valore nella cella (uso con il formato Z1S1)
        /// </summary>
        /// <param name="riga"></param>
        /// <param name="colonna"></param>
        /// <param name="valore"></param>
        public void ScriviFormula(int riga, string colonna, object valore)
        {
            string prova = valore.ToString();
            // The text is assigned as a formula. A leading "=" makes Excel evaluate it, and a
            // string without it is stored as a constant.
            xlWorkSheet.Cells[riga, colonna].Formula = prova;
        }

        /// <summary>
        /// Aggiungi immagine a foglio1
        /// </summary>
        /// <param name="pathimmagine"></param>
        /// <param name="left"></param>
        /// <param name="top"></param>
        /// <param name="width"></param>
        /// <param name="height"></param>
        public void AggiungiImmagine(string pathimmagine, float left, float top, float width, float height)
        {
            // The picture is embedded in the file instead of linked, so the saved workbook does
            // not depend on pathimmagine.
            xlWorkSheet.Shapes.AddPicture(pathimmagine, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoCTrue, left, top, width, height);
        }

        public void SaveAs(string filesalvataggio)
        {
            // xlNoChange keeps the current access mode of the workbook when it is saved under the
            // new name.
            xlWorkBook.SaveAs(filesalvataggio, AccessMode: Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange);
        }
        public void Save()
        {
            xlWorkBook.Save();
        }
        public void Close()
        {
            // Only the workbook is closed. The Application instance created in the constructor
            // stays as it is.
            xlWorkBook.Close();
        }

        /// <summary>
        /// Leggi le celle tra la cella iniziale e quella finale
        /// </summary>
        /// <param name="cellainiziale"></param>
        /// <param name="cellafinale"></param>
        /// <returns></returns>
        public object[,] LeggiCelle(string cellainiziale, string cellafinale)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cellainiziale, cellafinale];
            // Value2 returns raw values, so dates come back as serial numbers. A multi-cell range
            // yields a 1-based object[,]. A single-cell range yields a scalar, and then this cast
            // gives null.
            object[,] valArray = cell.Value2 as object[,];
            return valArray;
        }
        /// <summary>
        /// Legge la cella singola
        /// </summary>
        /// <param name="cellainiziale"></param>
        /// <returns></returns>
        public object LeggiCella(string cellainiziale)
        {
            Microsoft.Office.Interop.Excel.Range cell = xlWorkSheet.Range[cellainiziale, cellainiziale];
            // Value2 is read here, so a date cell comes back as a double serial number rather than
            // a DateTime. An empty cell gives null.
            object val = cell.Value2;

            return val;
        }
        /// <summary>
        /// Salva come csv
        /// </summary>
        /// <param name="filesalvataggio"></param>
        public void SaveAsCsv(string filesalvataggio)
        {
            // Only the active sheet is written to the CSV file. xlCSVMSDOS uses the MS-DOS CSV
            // variant.
            xlWorkBook.SaveAs(filesalvataggio, Microsoft.Office.Interop.Excel.XlFileFormat.xlCSVMSDOS, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange);
        }

        /// <summary>
        /// Cancella le righe fino a
        /// </summary>
        /// <param name="rigoiniziale"></param>
        /// <param name="rigofinale"></param>
        public void CancellaRigheFinoA(int rigoiniziale, int rigofinale)
        {
            for (int numcancellazione = rigoiniziale; numcancellazione <= rigofinale; numcancellazione++)
            {
                // Each deletion shifts the rows below up by one, so the next row to delete is
                // always at rigoiniziale again. The loop runs rigofinale - rigoiniziale + 1 times.
                // For example, 5..7 deletes row 5 three times, which removes the original rows 5,
                // 6 and 7. If rigofinale is less than rigoiniziale, nothing is deleted.
                xlWorkSheet.Rows[rigoiniziale].Delete(XlDeleteShiftDirection.xlShiftUp);
            }
        }
        /// <summary>
        /// Cancella numero di righe partendo da rigo iniziale
        /// </summary>
        /// <param name="rigoiniziale"></param>
        /// <param name="numerorighe"></param>
        public void CancellaRighe(int rigoiniziale, int numerorighe)
        {
            for (int numcancellazione = 1; numcancellazione <= numerorighe; numcancellazione++)
            {
                // The same shifting rule applies here. With numerorighe 3 and rigoiniziale 10, row
                // 10 is deleted three times. A numerorighe of 0 or below deletes nothing.
                xlWorkSheet.Rows[rigoiniziale].Delete(XlDeleteShiftDirection.xlShiftUp);
            }
        }
        /// <summary>
        /// Salva come pdf
        /// </summary>
        /// <param name="filesalvataggio"></param>
        public void SaveAsPdf(string filesalvataggio)
        {
            xlWorkBook.ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, filesalvataggio);
        }

        /// <summary>
        /// generatore file csv partendo da una lista di oggetti
        /// </summary>
        public static class CsvSerializer
        {
            private const string CsvSeparator = ",";
            public static void Serialize<T>(System.IO.TextWriter output, IEnumerable<T> objects)
            {


                // Select those fields and/or properties marked with the OrderAttribute (FieldInfo and PropertyInfo
                // both derive from MemberInfo).
                var fields =
                    from mi in typeof(T).GetMembers(BindingFlags.Static | BindingFlags.Instance | BindingFlags.Public)
                    where new[] { MemberTypes.Field, MemberTypes.Property }.Contains(mi.MemberType)
                    let orderAttr = (OrdineClasse)Attribute.GetCustomAttribute(mi, typeof(OrdineClasse))
                    orderby orderAttr == null ? int.MaxValue : orderAttr.Valore, mi.Name
                    select mi;


                // Wrtie header record (using field and/or property names).
                output.WriteLine(QuoteRecord(fields.Select(f => f.Name)));

                // Write remaining records.
                foreach (T record in objects)
                    output.WriteLine(QuoteRecord(FormatObject(fields, record)));
            }
            public static void Serialize<T>(string output, IEnumerable<T> objects)
            {
                Serialize<T>(output, objects, false);
            }
            public static void Serialize<T>(string output, IEnumerable<T> objects, bool swtesto)
            {
                // Select those fields and/or properties marked with the OrderAttribute (FieldInfo and PropertyInfo
                // both derive from MemberInfo).
                var fields =
                    from mi in typeof(T).GetMembers(BindingFlags.Static | BindingFlags.Instance | BindingFlags.Public)
                    where new[] { MemberTypes.Field, MemberTypes.Property }.Contains(mi.MemberType)
                    let orderAttr = (OrdineClasse)Attribute.GetCustomAttribute(mi, typeof(OrdineClasse))
                    orderby orderAttr == null ? int.MaxValue : orderAttr.Valore, mi.Name
                    select new { mi, orderAttr = orderAttr == null ? 0 : orderAttr.Valore };


                // Opens a new blank workbook. The output path is used only by the SaveAs call at
                // the end, which writes the workbook there.
                FunzioniExcel xlsw = new FunzioniExcel(output, true);
                int numerocampo = 0;
                // The header row lists only members whose OrdineClasse value is non-zero. Members
                // without the attribute are mapped to 0 in the query, so they are left out, and so
                // is a member marked with Valore 0. The data loop below applies the same filter,
                // so column N of the header always matches column N of every record.
                foreach (string nomecampo in fields.Where(x => x.orderAttr != 0).Select(f => f.mi.Name))
                {
                    numerocampo++;
                    // Header cells go in row 1, so record rows start at row 2.
                    xlsw.ScriviCella(1, numerocampo, nomecampo.ToString());
                }
                int rigo = 1;
                // Write remaining records.
                foreach (T record in objects)
                {
                    rigo++;
                    numerocampo = 0;
                    foreach (var riga in fields)
                    {
                        if (riga.orderAttr != 0)
                        {
                            var swdata = false;
                            numerocampo++;
                            if (riga.mi is FieldInfo)
                            {
                                System.Reflection.FieldInfo pi = (System.Reflection.FieldInfo)riga.mi;
                                // For fields, the value is written as plain text. The date and
                                // decimal handling used for properties does not apply here.
                                if (swtesto) xlsw.ScriviCellaTesto(rigo, numerocampo, Convert.ToString(pi.GetValue(record))); else xlsw.ScriviCella(rigo, numerocampo, Convert.ToString(pi.GetValue(record)));
                            }
                            else if (riga.mi is PropertyInfo)
                            {
                                PropertyInfo pi = (PropertyInfo)riga.mi;
                                string stringavalore = Convert.ToString(pi.GetValue(record, null));
                                // The check is made on the lower-cased full type name.
                                // Nullable<DateTime> and Nullable<decimal> also match, because
                                // their full names contain the inner type's name.
                                string tipocampo = pi.PropertyType.FullName.ToLower();
                                if (tipocampo.Contains("datetime"))
                                {
                                    stringavalore = "";
                                    if (!string.IsNullOrEmpty(Convert.ToString(pi.GetValue(record, null))))
                                    {
                                        // Dates are written as year/month/day, so the cell text
                                        // does not depend on the regional date format. A null or
                                        // empty value leaves the cell empty instead of failing in
                                        // Convert.ToDateTime.
                                        stringavalore = Convert.ToDateTime(pi.GetValue(record, null)).ToString("yyyy/MM/dd");
                                        swdata = true;
                                    }
                                }
                                else if (tipocampo.Contains("decimal"))
                                {
                                    // A comma decimal separator from the current culture becomes a
                                    // dot. For example, "12,50" is written as "12.50".
                                    stringavalore = (stringavalore.Replace(",", "."));
                                }
                                // With swtesto set, the cell is formatted as text before the value
                                // goes in. This stops Excel from converting the strings back to
                                // numbers or dates.
                                if (swtesto) xlsw.ScriviCellaTesto(rigo, numerocampo, stringavalore); else xlsw.ScriviCella(rigo, numerocampo, stringavalore);

                            }
                            else
                            {
                                // Only fields and properties can reach this point, because of the
                                // member-type filter in the query.
                                throw new Exception("Unhandled case.");
                            }
                        }
                    }
                }
                xlsw.SaveAs(output);
                xlsw.Close();
            }
            private static IEnumerable<string> FormatObject<T>(IEnumerable<MemberInfo> fields, T record)
            {
                // Write each field/property as a string.
                foreach (var field in fields)
                    if (field is System.Reflection.FieldInfo)
                    {
                        System.Reflection.FieldInfo fi = (System.Reflection.FieldInfo)field;
                        yield return Convert.ToString(fi.GetValue(record));
                    }
                    else if (field is PropertyInfo)
                    {
                        PropertyInfo pi = (PropertyInfo)field;
                        yield return Convert.ToString(pi.GetValue(record, null));
                    }
                    else
                    {
                        // Only fields and properties pass the query filter, so this branch cannot
                        // be reached from Serialize.
                        throw new Exception("Unhandled case.");
                    }
            }
            private static string QuoteRecord(IEnumerable<string> record)
            {
                // Quote all the fields in a record.
                return string.Join(CsvSeparator, record.Select(field => QuoteField(field)).ToArray());
            }
            private static string QuoteField(string field)
            {
                // Quote a field IFF it contains commas, quotes, or newlines. This is done for readibility purposes only;
                // quoting all fields wouldn't change the semantic meaning of the file.

                if (string.IsNullOrEmpty(field))
                    return "\"\"";

                else if (field.Contains(CsvSeparator) || field.Contains("\"") || field.Contains("\r") || field.Contains("\n"))
                    return string.Format("\"{0}\"", field.Replace("\"", "\"\""));

                else
                    return field;
            }
        }
    }
}
