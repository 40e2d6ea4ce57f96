/*
 * Declares the link from the yearly rows back to aziendeinailartigiani through IdInailArtigiani,
 * the same relationship the parent configures from its side, and gives Premio and
 * RiduzioneL1472013 the parent's precisions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeinailartigianianno : IEntityTypeConfiguration<Libreria.Model.aziendeinailartigianianno>
    {
        public void Configure(EntityTypeBuilder<Model.aziendeinailartigianianno> modelBuilder)
        {//inverso
            //aziendeinailartigiani->aziendeinailartigianianno
            modelBuilder.HasOne(z => z.aziendeinailartigiani).WithMany(z => z.aziendeinailartigianianno).HasForeignKey(z => z.IdInailArtigiani);
            // Premio tops out at 99,999.99 and the reduction at 999.99.
            modelBuilder.Property(x => x.Premio).HasPrecision(7, 2);
            modelBuilder.Property(x => x.RiduzioneL1472013).HasPrecision(5, 2);
        }
    }
}
