/*
 * Places each aziendeinailartigiani row under an aziendeinailposizioni row through
 * IdInailPosizioni. It gives the row two child collections, both keyed by IdInailArtigiani, and
 * then sets the precision of two amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Artisan insurance position, with bridator 10SM rows and yearly premium rows.
    /// </summary>
    public class aziendeinailartigiani : IEntityTypeConfiguration<Libreria.Model.aziendeinailartigiani>
    {
        public void Configure(EntityTypeBuilder<Model.aziendeinailartigiani> modelBuilder)
        {//inverso
            //aziendeinailposizione->aziendeinailartigiani
            modelBuilder.HasOne(z => z.aziendeinailposizioni).WithMany(z => z.aziendeinailartigiani).HasForeignKey(z => z.IdInailPosizioni);

            //aziendeinailartigiani->inail10smartigiani
            modelBuilder.HasMany(z => z.inail10smartigiani).WithOne(z => z.aziendeinailartigiani).HasForeignKey(z => z.IdInailArtigiani);

            //aziendeinailartigiani->aziendeinailartigianianno
            modelBuilder.HasMany(z => z.aziendeinailartigianianno).WithOne(z => z.aziendeinailartigiani).HasForeignKey(z => z.IdInailArtigiani);

            // Precision 7, scale 2 caps Premio at 99,999.99, and 5, 2 caps RiduzioneL1472013 at
            // 999.99. The yearly entity repeats these same two settings on its own columns.
            modelBuilder.Property(x => x.Premio).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RiduzioneL1472013).HasPrecision(5, 2);
        }
    }
}
