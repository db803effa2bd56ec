Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "UsrConColorNameMoon"

#End Region

#Region "ぞろ目"
#End Region

#Region "UsrConColorGatsuNichi"

#End Region

#Region "UsrConColorJiFun"

#End Region
#Region "UsrConColorLineSekkeiSekii"

#End Region


#Region "htbml"
#End Region

#Region "NumericUpDownAmanogawaMitsudo"

#End Region

    'Moon
#Region "UsrConColorMoonKage"
#End Region

    'Image
#Region "images"

#End Region


End Class
