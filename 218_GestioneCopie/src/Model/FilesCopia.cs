/*
 * Describes one file copy: source path, size as a long, and destination path.
 */
namespace GestioneCopie.Model;

public class FilesCopia {
public string PathOrigine { get; set; }
public long Dimensione { get; set; }
public string PathDestinazione { get; set; }
}
