/*
 * Maps the yearly data of a position. Each row points to one position through IdInailPosizioni, a
 * link that is also declared from the position side with the same key. Its rate and amount columns
 * get fixed decimal sizes.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeinailposizionianno : IEntityTypeConfiguration<Libreria.Model.aziendeinailposizionianno>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeinailposizionianno> modelBuilder)
        {
            // Parent aziendeinailposizioni 1,1 --> 0,N aziendeinailposizionianno (aziendeinailposizionianno_aziendeinailposizioni)
            modelBuilder.HasOne(z => z.aziendeinailposizioni).WithMany(z => z.aziendeinailposizionianno).HasForeignKey(z => z.IdInailPosizioni);

            // Precision 5 with scale 2 gives rates up to 999.99, and the other percentage fields
            // below use the same size.
            modelBuilder.Property(x => x.Tasso).HasPrecision(5, 2);
            modelBuilder.Property(x => x.TassoSilicosiAsbestosi).HasPrecision(5, 2);
            modelBuilder.Property(x => x.AgevolazionePerc).HasPrecision(5,2);
            modelBuilder.Property(x => x.ImportoAnticipato).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImportoPresunto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RetribuzioniAggiuntiva).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RiduzioneL1472013).HasPrecision(5, 2);
        }
    }
}
