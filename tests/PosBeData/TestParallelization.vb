' Mono's System.ServiceModel reads its configuration unsafely from several threads: PosBeService
' clients and stand-in hosts made by test classes running in parallel fail now and then ("Contract
' 'PosBeService' was not found"). The test classes therefore run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
