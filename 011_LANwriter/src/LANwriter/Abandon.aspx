<%@ Page Language="C#" AutoEventWireup="false" Inherits="LANwriter.LANwriter.Abandon" %>
