/*
 * Configures how Entity Framework Core maps the movimentimagazzino entity in one Configure pass.
 * It first declares each many-to-one link from the entity to a related table by naming both
 * navigations and the foreign key. It then declares the one-to-many links to child tables that
 * point back at it, and last sets the decimal precision and scale of its numeric columns. None of
 * this runs by itself: EF Core calls Configure while building the model, so the settings count
 * only once this configuration is applied to the context.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Shares its name with the entity it maps, so inside this class the entity must be written as
    /// Libreria.Model.movimentimagazzino, because the bare name would resolve to this configuration
    /// class.
    /// </summary>
    public class movimentimagazzino : IEntityTypeConfiguration<Libreria.Model.movimentimagazzino>
    {
        /// <summary>
        /// Takes no arguments and holds no state, so a plain new instance is enough to configure
        /// the entity.
        /// </summary>
        public movimentimagazzino()
        {
            
        }
        /// <summary>
        /// The builder is scoped to this one entity type despite its parameter name. Each
        /// relationship call names both navigations so EF Core pairs them into a single
        /// relationship instead of inferring separate ones by convention.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.movimentimagazzino> modelBuilder)
        {
            // No delete behavior is set on any relationship, so EF Core chooses cascade or
            // client-set-null by convention, depending on whether each foreign key property is
            // nullable.
            modelBuilder.HasOne(z => z.aziende).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdAzienda);
            modelBuilder.HasOne(z => z.documentimagazzino).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdDocumentiMagazzino);
            modelBuilder.HasOne(z => z.clifor).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdClifor);
            modelBuilder.HasOne(z => z.deposito).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdDeposito);
            // The linked depot needs bridator own inverse collection on deposito; pointing it at
            // movimentimagazzino would merge it with the IdDeposito relationship and fail model
            // validation.
            modelBuilder.HasOne(z => z.deposito_IdDepositoCollegato).WithMany(x => x.movimentimagazzino_IdDepositoCollegato).HasForeignKey(f => f.IdDepositoCollegato);
            modelBuilder.HasOne(z => z.clifordestinazioni).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdDestinazione);
            modelBuilder.HasOne(z => z.listinovendita).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdListinoVendita);
            // The foreign key here is CodicePagamento rather than an Id column, so tipipagamenti
            // must expose it as bridator principal key for this mapping to hold.
            modelBuilder.HasOne(z => z.tipipagamenti).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.CodicePagamento);
            // EsenzioneIva is the key into codiciiva; changing bridator type or name on the model
            // breaks this relationship.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.EsenzioneIva);
            modelBuilder.HasOne(z => z.agenti).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdAgente);
            // Both the porto and spedizione links target portospedizioni, so each needs its own
            // suffixed navigation and inverse collection. If they shared one collection, EF Core
            // would treat them as a single relationship.
            modelBuilder.HasOne(z => z.portospedizioni_IdTipoPorto).WithMany(x => x.movimentimagazzino_IdTipoPorto).HasForeignKey(f => f.IdTipoPorto);
            modelBuilder.HasOne(z => z.portospedizioni_IdTipoSpedizione).WithMany(x => x.movimentimagazzino_IdTipoSpedizione).HasForeignKey(f => f.IdTipoSpedizione);
            modelBuilder.HasOne(z => z.referenti).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdReferente);
            modelBuilder.HasOne(z => z.vettori).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdVettore);
            // The four incasso slots follow the same pattern: four distinct foreign keys into
            // tipiincassi, each matched by a numbered collection on that side, so renumbering a
            // slot means renaming both ends.
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso01).WithMany(x => x.movimentimagazzino_IdTipoIncasso01).HasForeignKey(f => f.IdTipoIncasso01);
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso02).WithMany(x => x.movimentimagazzino_IdTipoIncasso02).HasForeignKey(f => f.IdTipoIncasso02);
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso03).WithMany(x => x.movimentimagazzino_IdTipoIncasso03).HasForeignKey(f => f.IdTipoIncasso03);
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso04).WithMany(x => x.movimentimagazzino_IdTipoIncasso04).HasForeignKey(f => f.IdTipoIncasso04);
            modelBuilder.HasOne(z => z.primanota).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdPrimaNota);
            modelBuilder.HasOne(z => z.causalitrasporto).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdCausaleTrasporto);
            // This second link to primanota is kept apart from the IdPrimaNota relationship by its
            // own suffixed navigation pair on both sides.
            modelBuilder.HasOne(z => z.primanota_IdPrimaNotaIncassoPagamento).WithMany(x => x.movimentimagazzino_IdPrimaNotaIncassoPagamento).HasForeignKey(f => f.IdPrimaNotaIncassoPagamento);
            modelBuilder.HasOne(z => z.centricosto).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdCentroCosto);
            modelBuilder.HasOne(z => z.aziendeappalto).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdAppaltoCommessa);
            modelBuilder.HasOne(z => z.aziendecantieri).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdCantiere);
            modelBuilder.HasOne(z => z.datife).WithMany(x => x.movimentimagazzino).HasForeignKey(f => f.IdDatiFe);
            // From here on this entity is the principal, and each child table carries the key back
            // to it. The property passed to HasForeignKey must match that child's spelling
            // exactly, and the casing differs from table to table.
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.IdMovimentoMagazzino);
            modelBuilder.HasMany(z => z.movimentimagazzinoconti).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.IdMovimentiMagazzino);
            modelBuilder.HasMany(z => z.movimentimagazzinoiva).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.IdMovimentiMagazzino);
            modelBuilder.HasMany(z => z.partite).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.IdMovimentimagazzino);
            modelBuilder.HasMany(z => z.provvigioni).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.Idmovimentimagazzino);
            modelBuilder.HasMany(z => z.movimentiapparticoli).WithOne(x => x.movimentimagazzino).HasForeignKey(f => f.IdMovimentiMagazzino);

            // HasPrecision(precision, scale) counts all digits, two of them after the decimal
            // point, so (4, 2) holds at most 99.99. A discount of 12.5 is stored as 12.50, but 100
            // does not fit.
            modelBuilder.Property(x => x.Sconto01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto02).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto03).HasPrecision(4, 2);

            // A precision of (5, 2) allows up to 999.99 in each charge slot.
            modelBuilder.Property(x => x.SpeseImponibili01).HasPrecision(5, 2);
            modelBuilder.Property(x => x.SpeseImponibili02).HasPrecision(5, 2);

            modelBuilder.Property(x => x.SpeseIncasso01).HasPrecision(5, 2);
            modelBuilder.Property(x => x.SpeseIncasso02).HasPrecision(5, 2);

            modelBuilder.Property(x => x.SpeseEsente01).HasPrecision(5, 2);
            modelBuilder.Property(x => x.SpeseEsente02).HasPrecision(5, 2);

            // A precision of (10, 2) leaves eight integer digits, so totals up to 99,999,999.99
            // fit.
            modelBuilder.Property(x => x.TotaleImponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.TotaleImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.TotaleDocumento).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoOfferta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.RitenutaAcconto).HasPrecision(10, 2);

            // A precision of (7, 2) caps weight and volume at 99,999.99, while ScontoCassa uses
            // the wider (10, 2) monetary size.
            modelBuilder.Property(x => x.Peso).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Volume).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ScontoCassa).HasPrecision(10, 2);

            modelBuilder.Property(x => x.ImportoIncasso01).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoIncasso02).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoIncasso03).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoIncasso04).HasPrecision(10, 2);

            modelBuilder.Property(x => x.PesoNetto).HasPrecision(7, 2);

            // This uses the same (4, 2) as the discounts, so a value such as -18.50 fits, but
            // anything of magnitude 100 or more does not.
            modelBuilder.Property(x => x.HACCPTemperatura).HasPrecision(4, 2);

            // A precision of (8, 2) allows up to 999,999.99 for each contribution amount.
            modelBuilder.Property(x => x.ContributoENPAMMensile).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoENPAMConguaglio).HasPrecision(8, 2);
        }
    }
}
