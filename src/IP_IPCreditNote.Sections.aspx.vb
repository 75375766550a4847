Imports DatamateFx40.Mediware.CAS.Core
Imports DatamateFx40.Mediware.CAS.Domain
Imports System.Math
Imports System.Data.Common
Imports System.Web.Services
Imports System.Web.Script.Serialization
Partial Class IP_IPCreditNote
    Inherits System.Web.UI.Page
    'main

    'roomrent

    'services

    'visit

    'surgery main
    'surgeryBottom
End Class
