-- The local store of the communication service (033's GatewayClienteContexto, 037's agent): an empty database here;
-- EF6's migrations (033 BancoDeDados/Migrations) create its tables when the service or the agent first opens it.
CREATE DATABASE GatewayCliente
GO
