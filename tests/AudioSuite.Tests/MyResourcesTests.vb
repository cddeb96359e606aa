Imports Xunit

Public Class MyResourcesTests
    <Fact>
    Public Sub MenuBitmapIsReadFromDvdmenuResources()
        ' Global.My reaches the root My namespace, not one under the project.
        Dim image As Bitmap = Global.My.Resources.Resources.menu_11_5_select
        Assert.NotNull(image)
        Assert.True(image.Width > 0)
    End Sub
End Class
