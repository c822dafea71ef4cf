' Stand-in for the "Family History" SOAP web service that the client calls. The real service is
' another program that is not in this repository; this one keeps its people in memory only.
' Start: dotnet run --project stubs/FamilyHistoryService [-- --urls http://localhost:1065]
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.Extensions.DependencyInjection
Imports SoapCore

Module Program

    Sub Main(args As String())
        Dim builder = WebApplication.CreateBuilder(args)
        If builder.Configuration("urls") Is Nothing Then builder.WebHost.UseUrls("http://localhost:1065")
        builder.Services.AddSoapCore()
        builder.Services.AddSingleton(Of IFamilyHistory, FamilyHistory)()
        Dim app = builder.Build()
        CType(app, IApplicationBuilder).UseSoapEndpoint(Of IFamilyHistory)("/CS/Service.asmx", New SoapEncoderOptions(), SoapSerializer.XmlSerializer)
        app.Run()
    End Sub

End Module
