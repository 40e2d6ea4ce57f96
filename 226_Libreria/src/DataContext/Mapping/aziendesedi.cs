using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures a company site; it references both the company and a registry entry, and
    /// activities, production, marks and intercharge rows hang off it through IdSede.
    /// </summary>
    public class aziendesedi : IEntityTypeConfiguration<Libreria.Model.aziendesedi>
    {
        /// <summary>
        /// This entity uses IdAziende for the company key, while other entities here use IdAzienda;
        /// the name must match the model property.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendesedi> modelBuilder)
        {
            // Parent aziende 1,1 --> 0,N aziendesedi (aziendesedi_aziende)
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendesedi).HasForeignKey(z => z.IdAziende);

            // Parent anagrafica 1,1 --> 0,N aziendesedi (aziendesedi_anagrafica)
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.aziendesedi).HasForeignKey(z => z.IdAnagrafica);

            // Many to many aziendesedi 0,N --> 0,N aziendeattivita (aziendeattivita_aziendesedi)
            modelBuilder.HasMany(z => z.aziendeattivita).WithOne(z => z.aziendesedi).HasForeignKey(z => z.IdSede);

            // Many to many aziendesedi 0,N --> 0,N utfproduzione (utfproduzione_aziendesedi)
            modelBuilder.HasMany(z => z.utfproduzione).WithOne(z => z.aziendesedi).HasForeignKey(z => z.IdSede);

            // Many to many aziendesedi 0,N --> 0,N contrassegni (contrassegni_aziendesedi)
            modelBuilder.HasMany(z => z.contrassegni).WithOne(z => z.aziendesedi).HasForeignKey(z => z.IdSede);

            // Many to many aziendesedi 0,N --> 0,N utfintercharge (utfintercharge_aziendesedi)
            modelBuilder.HasMany(z => z.utfintercharge).WithOne(z => z.aziendesedi).HasForeignKey(z => z.IdSede);
        }
    }
}
