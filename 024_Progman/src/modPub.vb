' Holds one public ResourceManager field, rm, which is Nothing until assigned.
Imports DevExpress.XtraEditors
Imports System.Web.Services.Protocols
Imports System.Web.Services
Imports System.Xml.Serialization
Imports System.Web

Public Module modPub
    Public rm As System.Resources.ResourceManager

End Module
