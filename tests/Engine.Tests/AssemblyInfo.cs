using Xunit;

// System.Drawing under Mono (libgdiplus, cairo) is not safe to use from several threads at once
[assembly: CollectionBehavior(DisableTestParallelization = true)]
