using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the insurance position, the hub that payslips, employment variants, yearly data,
    /// artisans, contributions and forms all point to.
    /// </summary>
    public class aziendeinailposizioni : IEntityTypeConfiguration<Libreria.Model.aziendeinailposizioni>
    {
        /// <summary>
        /// Each relationship is also declared from the child side; both declarations must name the
        /// same navigation pair and foreign key, or EF Core builds two separate relationships.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeinailposizioni> modelBuilder)
        {
            // Parent aziende 1,1 --> 0,N aziendeinailposizioni (aziendeinailposizioni_aziende)
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdAzienda);

            // Many to many aziendeinailposizioni 0,N --> 0,N rapportilavorovarianti (rapportilavorovarianti_aziendeinailposizioni)
            modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdPosizioneInail);

            // Many to many aziendeinailposizioni 0,N --> 0,N aziendeinailposizionianno (aziendeinailposizionianno_aziendeinailposizioni)
            modelBuilder.HasMany(z => z.aziendeinailposizionianno).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdInailPosizioni);

            // Many to many aziendeinailposizioni 0,N --> 0,N cedolini (cedolini_aziendeinailposizioni)
            modelBuilder.HasMany(z => z.cedolini).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdPosizioneInail);

            // Many to many aziendeinailposizioni 0,N --> 0,N aziendeinailartigiani (aziendeinailartigiani_aziendeinailposizioni)
            modelBuilder.HasMany(z => z.aziendeinailartigiani).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdInailPosizioni);

            // Many to many aziendeinailposizioni 0,N --> 0,N aziendeinailcontributi (aziendeinailcontributi_posizioni)
            modelBuilder.HasMany(z => z.aziendeinailcontributi).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdInailPosizioni);

            // Many to many aziendeinailposizioni 0,N --> 0,N inail10sm (inail10sm_aziendeinailposizioni)
            modelBuilder.HasMany(z => z.inail10sm).WithOne(z => z.aziendeinailposizioni).HasForeignKey(z => z.IdInailPosizioni);

        }
    }
}
