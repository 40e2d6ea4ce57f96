/*
 * Configures how EF Core maps the inail10smartigiani entity: its link to one aziendeinailartigiani
 * parent row and the column shape of its monetary amounts. Most amounts come as a regulation and
 * instalment pair, and every amount set here uses decimal(9,2).
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class inail10smartigiani : IEntityTypeConfiguration<Libreria.Model.inail10smartigiani> 
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.inail10smartigiani> modelBuilder) 
        {	
            // Each row points to one aziendeinailartigiani parent through IdInailArtigiani, and
            // the parent lists all its rows in its inail10smartigiani collection.
            modelBuilder.HasOne(z => z.aziendeinailartigiani)
                .WithMany(z => z.inail10smartigiani)
                .HasForeignKey(z => z.IdInailArtigiani);

            // Precision 9 with scale 2 keeps cents and caps the value at 9999999.99, so a larger
            // amount cannot be stored in this column.
            modelBuilder.Property(x => x.PremioRegolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.PremioRata)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.AddizionaleRegolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.AddizionaleRata)
                .HasPrecision(9, 2);

            // Gross amounts share the bound of the net ones, so a gross figure above 9999999.99
            // cannot be stored even when its net figure fits.
            modelBuilder.Property(x => x.PremioRegolazioneLordo)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.PremioRataLordo)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ScontoArtigianiRegolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ScontoArtigianiRata)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ScontoRiduzioneL1472013Regolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ScontoRiduzioneL1472013Rata)
                .HasPrecision(9, 2);

            // Only the regulation side of the haulage discount is mapped here; bridator instalment
            // counterpart gets no explicit precision.
            modelBuilder.Property(x => x.ScontoAutotrasportoRegolazione)
                .HasPrecision(9, 2);

        }
    }
}
