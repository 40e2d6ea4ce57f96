/*
 * Maps the link between a company, a professional and a studio. Each aziendestudio row holds three
 * foreign keys, IdAziende, IdProfessionista and IdStudio, and each key names one parent row. Each
 * parent then exposes these rows through an aziendestudio collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendestudio : IEntityTypeConfiguration<Libreria.Model.aziendestudio>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendestudio> modelBuilder)
        {
            // Parent aziende 1,1 --> 0,N aziendestudio (aziendestudio_aziende)
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendestudio).HasForeignKey(z => z.IdAziende);

            // Parent studioprofessionisti 1,1 --> 0,N aziendestudio (aziendestudio_studioprofessionisti)
            modelBuilder.HasOne(z => z.studioprofessionisti).WithMany(z => z.aziendestudio).HasForeignKey(z => z.IdProfessionista);

            // Parent studio 1,1 --> 0,N aziendestudio (aziendestudio_studio)
            modelBuilder.HasOne(z => z.studio).WithMany(z => z.aziendestudio).HasForeignKey(z => z.IdStudio);
        }
    }
}
