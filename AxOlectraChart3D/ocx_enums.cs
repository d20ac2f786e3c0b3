namespace AxOlectraChart3D
{
}
