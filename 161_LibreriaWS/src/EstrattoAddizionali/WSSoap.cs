namespace LibreriaWS.EstrattoAddizionali {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(ConfigurationName="LibreriaWS.EstrattoAddizionali.WSSoap")]
    public interface WSSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteImu", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteImuResponse EstrattoXmlAliquoteImu(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteImu", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteImuResponse> EstrattoXmlAliquoteImuAsync(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteTasi", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTasiResponse EstrattoXmlAliquoteTasi(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteTasi", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTasiResponse> EstrattoXmlAliquoteTasiAsync(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteTari", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTariResponse EstrattoXmlAliquoteTari(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAliquoteTari", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTariResponse> EstrattoXmlAliquoteTariAsync(LibreriaWS.EstrattoAddizionali.EstrattoXmlAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAddizionaliComunali", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoXmlAddizionaliComunaliResponse EstrattoXmlAddizionaliComunali(LibreriaWS.EstrattoAddizionali.EstrattoXmlAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoXmlAddizionaliComunali", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoXmlAddizionaliComunaliResponse> EstrattoXmlAddizionaliComunaliAsync(LibreriaWS.EstrattoAddizionali.EstrattoXmlAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteImu", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteImuResponse EstrattoCompletoAliquoteImu(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteImu", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteImuResponse> EstrattoCompletoAliquoteImuAsync(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteTasi", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTasiResponse EstrattoCompletoAliquoteTasi(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteTasi", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTasiResponse> EstrattoCompletoAliquoteTasiAsync(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteTari", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTariResponse EstrattoCompletoAliquoteTari(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAliquoteTari", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTariResponse> EstrattoCompletoAliquoteTariAsync(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAddizionaliComunali", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoCompletoAddizionaliComunaliResponse EstrattoCompletoAddizionaliComunali(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoCompletoAddizionaliComunali", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoCompletoAddizionaliComunaliResponse> EstrattoCompletoAddizionaliComunaliAsync(LibreriaWS.EstrattoAddizionali.EstrattoCompletoAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiImu", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.DocumentiImuResponse DocumentiImu(LibreriaWS.EstrattoAddizionali.DocumentiImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiImu", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.DocumentiImuResponse> DocumentiImuAsync(LibreriaWS.EstrattoAddizionali.DocumentiImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiTasi", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.DocumentiTasiResponse DocumentiTasi(LibreriaWS.EstrattoAddizionali.DocumentiTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiTasi", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.DocumentiTasiResponse> DocumentiTasiAsync(LibreriaWS.EstrattoAddizionali.DocumentiTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiTari", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.DocumentiTariResponse DocumentiTari(LibreriaWS.EstrattoAddizionali.DocumentiTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DocumentiTari", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.DocumentiTariResponse> DocumentiTariAsync(LibreriaWS.EstrattoAddizionali.DocumentiTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ChiamateResidue", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.ChiamateResidueResponse ChiamateResidue(LibreriaWS.EstrattoAddizionali.ChiamateResidueRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ChiamateResidue", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.ChiamateResidueResponse> ChiamateResidueAsync(LibreriaWS.EstrattoAddizionali.ChiamateResidueRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoModifiche", ReplyAction="*")]
        LibreriaWS.EstrattoAddizionali.EstrattoModificheResponse EstrattoModifiche(LibreriaWS.EstrattoAddizionali.EstrattoModificheRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EstrattoModifiche", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.EstrattoAddizionali.EstrattoModificheResponse> EstrattoModificheAsync(LibreriaWS.EstrattoAddizionali.EstrattoModificheRequest request);
    }
}
