using Xunit;

// The program keeps its state in static classes and one card stand-in, so tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]
